Imports MySql.Data.MySqlClient
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the 24 hourly slots (0 to 23) for point of sale tpv on the date shown in Label396,
    ''' one UPDATE per slot on the shared connection. Only rows that already exist change: a slot
    ''' with no matching row stays missing, and the affected-row count is not checked. The updates
    ''' run outside a transaction. If one throws, earlier slots stay written, later ones are
    ''' skipped, and the connection stays open because the Close at the end is never reached.
    ''' </summary>
    Public Sub modificar_excep(ByVal tpv As String)
        ' Closing first lets the Open below run whether the connection was left open or closed,
        ' since Open on an already open connection throws.
        If dbCon IsNot Nothing Then dbCon.Close()
        ' If the server cannot be reached this throws before any slot is written.
        dbCon.Open()
        ' The three values are overwritten in every branch before they are used, so nothing from
        ' one slot carries into the next. familia is a String that receives an Integer, which is
        ' an implicit narrowing conversion the compiler accepts only with Option Strict Off.
        Dim tarifa, familia, dto As String
        ' Names with a leading dot, such as .ComboBox385 and .Label396, come from tarifas. nbd,
        ' sql, cm and dbCon have no dot and are found outside it. sql and cm are not declared in
        ' this method, so each slot overwrites them, and afterwards cm still refers to the last
        ' command built.
        With tarifas
            ' Every branch runs the same statement with the same parameters; they differ only in
            ' which three controls they read.
            For i = 0 To 23
                ' Control numbers run backward as the slot rises. Family and discount follow 384 -
                ' i and 192 - i, so slot 5 reads ComboBox379 and TextBox187. Rate follows 361 - i
                ' for slots 1 to 23, so slot 5 reads ComboBox356, but slot 0 reads ComboBox385
                ' rather than 361. Renumbering a control means editing its branch here.
                If i = 0 Then
                    ' .Text gives whatever the combo shows, so the rate is written as text. This
                    ' differs from familia just below, which is written as a list position.
                    tarifa = .ComboBox385.Text
                    ' SelectedIndex is an Integer stored into a String, so the family is written
                    ' as its position in the list, not its text. With nothing selected it is -1
                    ' and goes out as "-1".
                    familia = .ComboBox384.SelectedIndex
                    ' The discount is passed exactly as typed, with no trimming or number check;
                    ' an empty box sends an empty string.
                    dto = .TextBox192.Text
                    ' The schema name is read from nbd's text on every slot and joined into the
                    ' statement, because a schema identifier cannot be sent as a parameter. Every
                    ' row value goes through a parameter.
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    ' A fresh command per slot keeps each one to exactly these six parameters;
                    ' reusing one command would pile up repeated names.
                    cm = New MySqlCommand
                    ' Every new command gets the same statement text, and only the parameter
                    ' values change from slot to slot.
                    cm.CommandText = sql
                    ' Text makes the connector run CommandText as a statement, with the @ names
                    ' bound from Parameters, not treat it as a stored procedure name.
                    cm.CommandType = CommandType.Text
                    ' The command runs on the connection opened above. If that Open had thrown,
                    ' execution would never reach this point.
                    cm.Connection = dbCon
                    ' AddWithValue takes the parameter type from the .NET value. All six values
                    ' here are Strings, so each reaches the server as text and the server converts
                    ' it to the column's type.
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    ' By this point familia holds the digits of the index. For example, picking
                    ' the third entry of ComboBox384 sends "2".
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    ' tpv is the caller's argument unchanged and is the same for all 24 slots, so
                    ' one call only touches rows of a single point of sale.
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    ' The date is sent as the label's text, so rows match only when that text is
                    ' in a form the fecha column compares equal to.
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    ' The slot is sent as text, "0" through "23", taken from the loop counter.
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    ' ExecuteNonQuery waits for the server's reply, so the slots go out strictly
                    ' in order from 0 to 23, and an exception stops the loop at the slot that
                    ' raised it.
                    cm.ExecuteNonQuery()
                ElseIf i = 1 Then
                    ' Slot 1 is the first to follow all three patterns: rate ComboBox360 (361 -
                    ' 1), family ComboBox383 (384 - 1) and discount TextBox191 (192 - 1). Its rows
                    ' match tramo_horario "1".
                    tarifa = .ComboBox360.Text
                    familia = .ComboBox383.SelectedIndex
                    dto = .TextBox191.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    ' Every branch passes the same Label396 text, so all 24 rows touched by one
                    ' call share a single date.
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 2 Then
                    ' Slot 2 reads ComboBox359, ComboBox382 and TextBox190, each one number lower
                    ' than slot 1's controls.
                    tarifa = .ComboBox359.Text
                    familia = .ComboBox382.SelectedIndex
                    dto = .TextBox190.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 3 Then
                    ' Slot 3 reads rate ComboBox358, family ComboBox381 and discount TextBox189.
                    tarifa = .ComboBox358.Text
                    familia = .ComboBox381.SelectedIndex
                    dto = .TextBox189.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 4 Then
                    ' Slot 4 reads ComboBox357 (361 - 4), ComboBox380 (384 - 4) and TextBox188
                    ' (192 - 4).
                    tarifa = .ComboBox357.Text
                    familia = .ComboBox380.SelectedIndex
                    dto = .TextBox188.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 5 Then
                    ' Slot 5 reads ComboBox356, ComboBox379 and TextBox187. The family number is
                    ' 23 above the rate number for slots 1 to 23 (379 - 356), while at slot 0 it
                    ' is one below (384 - 385).
                    tarifa = .ComboBox356.Text
                    familia = .ComboBox379.SelectedIndex
                    dto = .TextBox187.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 6 Then
                    ' Slot 6 reads ComboBox355, ComboBox378 and TextBox186. The family number
                    ' minus the discount number is 192 in every branch, here 378 - 186.
                    tarifa = .ComboBox355.Text
                    familia = .ComboBox378.SelectedIndex
                    dto = .TextBox186.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 7 Then
                    ' Slot 7 reads rate ComboBox354, family ComboBox377 and discount TextBox185.
                    tarifa = .ComboBox354.Text
                    familia = .ComboBox377.SelectedIndex
                    dto = .TextBox185.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 8 Then
                    ' Slot 8 reads rate ComboBox353, family ComboBox376 and discount TextBox184.
                    tarifa = .ComboBox353.Text
                    familia = .ComboBox376.SelectedIndex
                    dto = .TextBox184.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 9 Then
                    ' Slot 9 reads rate ComboBox352, family ComboBox375 and discount TextBox183.
                    tarifa = .ComboBox352.Text
                    familia = .ComboBox375.SelectedIndex
                    dto = .TextBox183.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 10 Then
                    ' Slot 10 reads rate ComboBox351 (361 - 10), family ComboBox374 (384 - 10) and
                    ' discount TextBox182 (192 - 10).
                    tarifa = .ComboBox351.Text
                    familia = .ComboBox374.SelectedIndex
                    dto = .TextBox182.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    ' Here CStr(i) gives "10", so from this slot on tramo_horario is matched
                    ' against two-character text.
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 11 Then
                    ' Slot 11 reads rate ComboBox350, family ComboBox373 and discount TextBox181.
                    tarifa = .ComboBox350.Text
                    familia = .ComboBox373.SelectedIndex
                    dto = .TextBox181.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 12 Then
                    ' Slot 12 reads rate ComboBox349, family ComboBox372 and discount TextBox180.
                    ' When this branch starts, slots 0 to 11 have already been sent.
                    tarifa = .ComboBox349.Text
                    familia = .ComboBox372.SelectedIndex
                    dto = .TextBox180.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 13 Then
                    ' Slot 13 reads rate ComboBox348, family ComboBox371 and discount TextBox179.
                    tarifa = .ComboBox348.Text
                    familia = .ComboBox371.SelectedIndex
                    dto = .TextBox179.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 14 Then
                    ' Slot 14 reads rate ComboBox347, family ComboBox370 and discount TextBox178.
                    tarifa = .ComboBox347.Text
                    familia = .ComboBox370.SelectedIndex
                    dto = .TextBox178.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 15 Then
                    ' Slot 15 reads rate ComboBox346, family ComboBox369 and discount TextBox177.
                    tarifa = .ComboBox346.Text
                    familia = .ComboBox369.SelectedIndex
                    dto = .TextBox177.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    ' If this slot 15 update throws, slots 0 to 14 keep their new values, slots 16
                    ' to 23 keep their old ones, and the Close at the end is skipped.
                    cm.ExecuteNonQuery()
                ElseIf i = 16 Then
                    ' Slot 16 reads rate ComboBox345, family ComboBox368 and discount TextBox176.
                    tarifa = .ComboBox345.Text
                    familia = .ComboBox368.SelectedIndex
                    dto = .TextBox176.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 17 Then
                    ' Slot 17 reads rate ComboBox344, family ComboBox367 and discount TextBox175.
                    tarifa = .ComboBox344.Text
                    familia = .ComboBox367.SelectedIndex
                    dto = .TextBox175.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 18 Then
                    ' Slot 18 reads rate ComboBox343, family ComboBox366 and discount TextBox174.
                    tarifa = .ComboBox343.Text
                    familia = .ComboBox366.SelectedIndex
                    dto = .TextBox174.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 19 Then
                    ' Slot 19 reads rate ComboBox342, family ComboBox365 and discount TextBox173.
                    tarifa = .ComboBox342.Text
                    familia = .ComboBox365.SelectedIndex
                    dto = .TextBox173.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 20 Then
                    ' Slot 20 reads rate ComboBox341 (361 - 20), family ComboBox364 (384 - 20) and
                    ' discount TextBox172 (192 - 20).
                    tarifa = .ComboBox341.Text
                    familia = .ComboBox364.SelectedIndex
                    dto = .TextBox172.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 21 Then
                    ' Slot 21 reads rate ComboBox340, family ComboBox363 and discount TextBox171.
                    tarifa = .ComboBox340.Text
                    familia = .ComboBox363.SelectedIndex
                    dto = .TextBox171.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    cm.ExecuteNonQuery()
                ElseIf i = 22 Then
                    ' Slot 22 reads rate ComboBox339, family ComboBox362 and discount TextBox170.
                    tarifa = .ComboBox339.Text
                    familia = .ComboBox362.SelectedIndex
                    dto = .TextBox170.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    ' If this slot 22 update throws, slots 0 to 21 are already written, slot 23 is
                    ' never sent, and the connection stays open.
                    cm.ExecuteNonQuery()
                ElseIf i = 23 Then
                    ' Slot 23 is the last branch. Its rate control ComboBox338 (361 - 23) is the
                    ' lowest rate number, so the rate controls are ComboBox338 to ComboBox360 plus
                    ' ComboBox385.
                    tarifa = .ComboBox338.Text
                    ' ComboBox361 is the number the 361 - i rate rule would give slot 0, but here
                    ' it is slot 23's family control. The family controls run from ComboBox361 to
                    ' ComboBox384.
                    familia = .ComboBox361.SelectedIndex
                    ' TextBox169 (192 - 23) ends the discount run, so the discount controls are
                    ' TextBox169 to TextBox192.
                    dto = .TextBox169.Text
                    sql = "update " + nbd.Text + ".excepciones set tarifa = @tarifa, familia = @familia, dto = @dto where tpv = @tpv and fecha = @fecha and tramo_horario = @tramo;"
                    cm = New MySqlCommand
                    cm.CommandText = sql
                    cm.CommandType = CommandType.Text
                    cm.Connection = dbCon
                    cm.Parameters.AddWithValue("@tarifa", tarifa)
                    cm.Parameters.AddWithValue("@familia", familia)
                    cm.Parameters.AddWithValue("@dto", dto)
                    cm.Parameters.AddWithValue("@tpv", tpv)
                    cm.Parameters.AddWithValue("@fecha", .Label396.Text)
                    cm.Parameters.AddWithValue("@tramo", CStr(i))
                    ' This is the final update. The If chain has no Else branch, so a counter
                    ' outside 0 to 23 would write nothing, and the For bounds keep the counter
                    ' inside that range.
                    cm.ExecuteNonQuery()
                End If
            Next
            ' Reached only when all 24 updates succeed.
            dbCon.Close()
        End With
    End Sub
End Class
