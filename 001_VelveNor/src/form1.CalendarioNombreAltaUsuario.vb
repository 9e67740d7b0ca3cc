' Looks up a calendar by its name in the listado_calendarios table and copies its code and year
' into one of twelve numbered groups of controls, az3 through az14, on altausuario, with one
' method for each group. Every method takes the same steps. It skips an empty name, reopens the
' shared dbCon connection and runs a parameterized SELECT. It keeps the last row read and closes
' the connection. It then either pads the code to four digits or resets the group to placeholders
' and reports the unknown name. The methods share only dbCon and the altausuario controls, and on
' a normal return each leaves dbCon closed, so they can be called one after another in any order.
Imports System.Drawing.Image
Imports System.Data
Imports NITGEN.SDK.NBioBSP
Imports MySql.Data.MySqlClient.MySqlConnection
Imports System.Security.Cryptography


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the az3 group. On a match it writes the padded code and the year. On no match it
    ''' writes placeholders, shows a message box and calls insertar_notificacion.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az3(ByVal nombre As String)

        ' In VB a Nothing string compares equal to "", so both tests catch the same inputs. A null
        ' or empty name returns without querying or touching the form, while a name of only spaces
        ' still goes to the query.
        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        ' Closing first matters because Open on a connection that is already open throws in
        ' ADO.NET. This way the method works whatever state an earlier caller left dbCon in.
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        codigo = ""
        ' This is set only when a row is read. It is used only after codigo is non-empty, which
        ' means a row was read.
        Dim ano As String

        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        ' The name goes in as a parameter rather than being joined into the SQL text, so quotes or
        ' backticks in a calendar name cannot change the query.
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        ' If several rows share the name, each one overwrites the last, so the final row read
        ' wins. Without an ORDER BY, which row that is depends on the database. If no row matches,
        ' codigo stays "".
        Do While data_.Read()
            ' The column value is turned into a String by implicit conversion. A numeric code 7
            ' becomes "7" here and is padded further down.
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        ' All rows have been read by this point, so the connection can be closed before the result
        ' is used. The rest of the method works only on the local strings.
        dbCon.Close()

        ' An empty codigo is the only sign of failure here: no row matched, or the matching row's
        ' code converted to "".
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            ' The "0000" code and year act as placeholders, and the combo text goes back to its
            ' prompt so the user picks again.
            altausuario.cod_Calendario_az3.Text = "0000"
            altausuario.año_az3.Text = "0000"
            altausuario.Calendario_az3.Text = "Seleccione Calendario"

            Exit Sub
        End If

        ' Left-pads with zeros to four characters. For example, "42" becomes "042" and then
        ' "0042", and "7" becomes "0007". A code of four or more characters, such as "12345", is
        ' left as it is.
        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        ' On success Calendario_az3.Text is not written, so the name the user chose stays shown
        ' beside the found code.
        altausuario.cod_Calendario_az3.Text = codigo
        ' The year is shown exactly as read, with no padding or check. Only the code is forced to
        ' four characters.
        altausuario.año_az3.Text = ano

    End Sub
    ''' <summary>
    ''' Same steps as the az3 method, but the results go to the az4 controls.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az4(ByVal nombre As String)

        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        ' Closing before reopening keeps a connection left open elsewhere from making Open throw.
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        codigo = ""
        Dim ano As String

        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        ' If rows share the same name, the last one read sets both code and year. If none match,
        ' codigo stays "".
        Do While data_.Read()
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        dbCon.Close()

        ' On no match the az4 group gets the placeholder values and the user sees a message box.
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az4.Text = "0000"
            altausuario.año_az4.Text = "0000"
            altausuario.Calendario_az4.Text = "Seleccione Calendario"

            Exit Sub
        End If

        ' Pads to four characters. For example, "305" becomes "0305".
        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        altausuario.cod_Calendario_az4.Text = codigo
        altausuario.año_az4.Text = ano

    End Sub
    ''' <summary>
    ''' Same lookup, with results written to the az5 controls.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az5(ByVal nombre As String)

        ' A null or empty name ends the call at once, with no database access and the az5 fields
        ' unchanged.
        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        codigo = ""
        Dim ano As String

        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        ' Code and year are taken from the same row, so on success they always belong together.
        Do While data_.Read()
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        dbCon.Close()

        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az5.Text = "0000"
            altausuario.año_az5.Text = "0000"
            altausuario.Calendario_az5.Text = "Seleccione Calendario"

            Exit Sub
        End If

        ' For example, a code read as "9" goes through three passes: "09", "009", then "0009".
        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        altausuario.cod_Calendario_az5.Text = codigo
        altausuario.año_az5.Text = ano

    End Sub
    ''' <summary>
    ''' Same lookup, with results written to the az6 controls.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az6(ByVal nombre As String)

        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        ' Opens the shared dbCon that every lookup in this class reuses. It is closed again once
        ' the rows have been read.
        dbCon.Open()
        codigo = ""
        Dim ano As String

        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        Do While data_.Read()
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        dbCon.Close()

        ' The failure branch exits early, so the padding loop below runs only when at least one
        ' character of code is present.
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az6.Text = "0000"
            altausuario.año_az6.Text = "0000"
            altausuario.Calendario_az6.Text = "Seleccione Calendario"

            Exit Sub
        End If

        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        altausuario.cod_Calendario_az6.Text = codigo
        altausuario.año_az6.Text = ano

    End Sub
    ''' <summary>
    ''' Same lookup, with results written to the az7 controls.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az7(ByVal nombre As String)

        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        codigo = ""
        Dim ano As String

        cmd.Connection = dbCon
        ' SELECT * reads every column, but only codigo_calendario and aNo are used. A row missing
        ' either column makes the indexer throw inside the loop.
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        Do While data_.Read()
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        dbCon.Close()

        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az7.Text = "0000"
            altausuario.año_az7.Text = "0000"
            ' Resetting the combo text on failure lets the next valid choice call this method
            ' again with a real name.
            altausuario.Calendario_az7.Text = "Seleccione Calendario"

            Exit Sub
        End If

        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        altausuario.cod_Calendario_az7.Text = codigo
        altausuario.año_az7.Text = ano

    End Sub
    ''' <summary>
    ''' Same lookup, with results written to the az8 controls.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az8(ByVal nombre As String)

        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        codigo = ""
        Dim ano As String

        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        ' With no ORDER BY, duplicate names give whichever row the database returns last.
        Do While data_.Read()
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        dbCon.Close()

        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az8.Text = "0000"
            altausuario.año_az8.Text = "0000"
            altausuario.Calendario_az8.Text = "Seleccione Calendario"

            Exit Sub
        End If

        ' The loop keeps prepending "0" until the length reaches four, so a two-character code
        ' gets two zeros.
        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        altausuario.cod_Calendario_az8.Text = codigo
        altausuario.año_az8.Text = ano

    End Sub
    ''' <summary>
    ''' Same lookup, with results written to the az9 controls.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az9(ByVal nombre As String)

        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        codigo = ""
        Dim ano As String

        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        Do While data_.Read()
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        ' The connection is closed before any form controls are changed. On the success path
        ' nothing after this point needs the database.
        dbCon.Close()

        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            ' The notification text is the same for every group, so it does not say which group,
            ' az3 through az14, failed.
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az9.Text = "0000"
            altausuario.año_az9.Text = "0000"
            altausuario.Calendario_az9.Text = "Seleccione Calendario"

            Exit Sub
        End If

        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        altausuario.cod_Calendario_az9.Text = codigo
        altausuario.año_az9.Text = ano

    End Sub
    ''' <summary>
    ''' Same lookup, with results written to the az10 controls.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az10(ByVal nombre As String)

        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        codigo = ""
        Dim ano As String

        cmd.Connection = dbCon
        ' The WHERE clause matches the name exactly as given. Any leading or trailing spaces are
        ' sent with it.
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        Do While data_.Read()
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        dbCon.Close()

        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az10.Text = "0000"
            altausuario.año_az10.Text = "0000"
            altausuario.Calendario_az10.Text = "Seleccione Calendario"

            Exit Sub
        End If

        ' Padding changes only the text shown, so a code read as "0012" or "12" both show as
        ' "0012".
        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        altausuario.cod_Calendario_az10.Text = codigo
        altausuario.año_az10.Text = ano

    End Sub
    ''' <summary>
    ''' Same lookup, with results written to the az11 controls.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az11(ByVal nombre As String)

        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        codigo = ""
        Dim ano As String

        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        Do While data_.Read()
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        dbCon.Close()

        ' Both the year and code fields get "0000", so az11 never keeps values from an earlier
        ' successful lookup after a failed one.
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az11.Text = "0000"
            altausuario.año_az11.Text = "0000"
            altausuario.Calendario_az11.Text = "Seleccione Calendario"

            Exit Sub
        End If

        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        altausuario.cod_Calendario_az11.Text = codigo
        altausuario.año_az11.Text = ano

    End Sub
    ''' <summary>
    ''' Same lookup, with results written to the az12 controls.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az12(ByVal nombre As String)

        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        codigo = ""
        Dim ano As String

        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        ' Each pass overwrites the previous values rather than adding to them, so the final row
        ' wins.
        Do While data_.Read()
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        dbCon.Close()

        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az12.Text = "0000"
            altausuario.año_az12.Text = "0000"
            altausuario.Calendario_az12.Text = "Seleccione Calendario"

            Exit Sub
        End If

        ' A code of length four or more skips this loop entirely.
        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        altausuario.cod_Calendario_az12.Text = codigo
        altausuario.año_az12.Text = ano

    End Sub
    ''' <summary>
    ''' Same lookup, with results written to the az13 controls.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az13(ByVal nombre As String)

        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        codigo = ""
        Dim ano As String

        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        Do While data_.Read()
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        dbCon.Close()

        ' If no row is found, the year shows "0000" too, matching the placeholder code.
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az13.Text = "0000"
            altausuario.año_az13.Text = "0000"
            altausuario.Calendario_az13.Text = "Seleccione Calendario"

            Exit Sub
        End If

        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        altausuario.cod_Calendario_az13.Text = codigo
        altausuario.año_az13.Text = ano

    End Sub
    ''' <summary>
    ''' Same lookup, with results written to the az14 controls, the last group handled in this
    ''' class.
    ''' </summary>
    Sub busqu_calendarios_calendario_nombre_alta_usuario_Az14(ByVal nombre As String)

        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim codigo As String
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        codigo = ""
        Dim ano As String

        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        cmd.Parameters.AddWithValue("@nombre", nombre)
        cmd.CommandType = CommandType.Text

        Dim data_ As IDataReader = cmd.ExecuteReader()

        Do While data_.Read()
            codigo = data_("codigo_calendario")
            ano = data_("aNo")
        Loop

        ' Like every method here, it closes dbCon on the normal path, so the next lookup starts
        ' from a closed connection.
        dbCon.Close()

        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido", MsgBoxStyle.OkOnly)
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az14.Text = "0000"
            altausuario.año_az14.Text = "0000"
            altausuario.Calendario_az14.Text = "Seleccione Calendario"

            Exit Sub
        End If

        ' For example, "88" becomes "0088" before it is shown in cod_Calendario_az14.
        While Len(codigo) < 4
            codigo = "0" & codigo
        End While
        altausuario.cod_Calendario_az14.Text = codigo
        ' As in the other groups, the year text is written raw and Calendario_az14 keeps the
        ' user's selection.
        altausuario.año_az14.Text = ano

    End Sub

End Class
