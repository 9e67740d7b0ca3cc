' Looks up a calendar code in the MySQL table listado_Calendarios and copies the calendar's name
' and year into text boxes on other forms. Every public method runs the same sequence on the
' shared dbCon connection. It closes the connection, reopens it, runs one parameterized SELECT,
' reads every returned row and closes the connection again. It then either fills the name and year
' boxes or, when no name was found, shows a message, logs a notification through
' insertar_notificacion and resets the slot's code, name and year boxes. The methods differ only
' in the target form, the numbered slot (az1 to az15) and the notification text.
Imports MySql.Data.MySqlClient
Imports System.DateTime
Imports System.Data.SqlClient

Imports System.Drawing.Printing
Imports System.Management


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the name and year boxes of slot az1 on tipos_de_cursos from the calendar whose code
    ''' equals id. On success the code box cod_calendario_az1_mod keeps its current text, and only
    ''' the unknown-code path overwrites it. For example, a lookup with id "0000" after a reset
    ''' matches no calendar unless one has that code, so it lands in the unknown branch again.
    ''' </summary>
    Public Sub busqu_calendario_calendario_tipo_cursos_az1_mod(ByVal id As String)
        Dim cmd_busq_cal As New MySqlCommand
        ' MySqlConnection.Open throws if the connection is already open. Closing first puts the
        ' shared connection into a known closed state even when another routine left it open.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        ' Both results start empty, and an empty name after the loop is the only test for "not
        ' found".
        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        ' A Nothing id is sent as an empty-string parameter instead of a null. The value travels
        ' as a parameter, so its text is never spliced into the SQL.
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        ' Each matching row overwrites the previous values, so with duplicate codes the last row
        ' returned wins. With no rows, both variables stay empty.
        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")



        End While
        ' The connection is closed before any dialog opens, so it is not held open while a message
        ' box waits for the user.
        dbCon.Close()

        ' A row whose nombre_Calendario is empty is handled exactly like a missing row, even if
        ' its ANO value is filled.
        If varia_calendario_busq_cal = "" Then
            ' MsgBox is modal, so the notification and the resets below run only after the user
            ' dismisses the dialog.
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            ' Resets the code and year to the placeholder "0000" and the name to the prompt text.
            tipos_de_cursos.cod_calendario_az1_mod.Text = "0000"
            tipos_de_cursos.Calendario_az1_mod.Text = "Seleccione Calendario"
            tipos_de_cursos.año_az1_mod.Text = "0000"

        Else
            ' Name and year come from the same row, so the two boxes always show a matching pair.
            ' The code box is not written on this path.
            tipos_de_cursos.Calendario_az1_mod.Text = varia_calendario_busq_cal
            tipos_de_cursos.año_az1_mod.Text = varia_año_busq_cal
        End If

    End Sub
    Public Sub busqu_calendario_calendario_mod_usuario_az2(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        ' Closing before opening keeps repeated calls from failing with an already-open
        ' connection.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        ' If(id, "") returns id unless it is Nothing, in which case the empty string is bound
        ' instead.
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")



        End While
        dbCon.Close()

        ' Only the name decides the branch. A found year with an empty name still resets all three
        ' boxes.
        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            ' The code box gets the same placeholder as the year box, so the slot shows "0000",
            ' "Seleccione Calendario", "0000".
            listusu.cod_Calendario_az2.Text = "0000"
            listusu.Calendario_az2.Text = "Seleccione Calendario"
            listusu.año_az2.Text = "0000"

        Else
            listusu.Calendario_az2.Text = varia_calendario_busq_cal
            listusu.año_az2.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az3 of listusu. No exception handling is present, so a failure in Open or
    ''' ExecuteReader propagates to the caller before any control on listusu changes.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az3(ByVal id As String)
        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        ' ExecuteReader runs the SELECT; the rows are then pulled one at a time by Read.
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        ' Closing the connection also ends the open reader, which is not used past this point.
        dbCon.Close()

        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            ' Reset path for slot az3. The code box is overwritten too, unlike the success path
            ' below.
            listusu.cod_Calendario_az3.Text = "0000"
            listusu.Calendario_az3.Text = "Seleccione Calendario"
            listusu.año_az3.Text = "0000"

        Else
            listusu.Calendario_az3.Text = varia_calendario_busq_cal
            listusu.año_az3.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az4 of listusu. The query selects every column but only nombre_Calendario
    ''' and ANO are read, and the reader's name indexer throws if either column is absent from the
    ''' result.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az4(ByVal id As String)
        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        While reader_busq_cal.Read()
            ' The object returned by the reader is converted implicitly to String on assignment.
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        dbCon.Close()

        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            ' After this reset, calling the lookup again with the box's text queries the
            ' placeholder code "0000".
            listusu.cod_Calendario_az4.Text = "0000"
            listusu.Calendario_az4.Text = "Seleccione Calendario"
            listusu.año_az4.Text = "0000"

        Else
            listusu.Calendario_az4.Text = varia_calendario_busq_cal
            listusu.año_az4.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az5 of listusu, the same sequence with no state kept between calls apart
    ''' from dbCon.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az5(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        ' With no matching row this loop body never runs, and the empty initial values select the
        ' unknown branch below.
        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        dbCon.Close()

        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            ' The log text names only the screen, not the slot, so the same entry is written for
            ' every listusu slot from az2 to az13 and az15.
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az5.Text = "0000"
            listusu.Calendario_az5.Text = "Seleccione Calendario"
            listusu.año_az5.Text = "0000"

        Else
            listusu.Calendario_az5.Text = varia_calendario_busq_cal
            listusu.año_az5.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az6 of listusu. The connection is opened and closed within the call, so
    ''' callers need not manage dbCon themselves.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az6(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        ' The parameter is bound by name, matching @id in the command text above.
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        dbCon.Close()

        ' An empty name means either no matching row or a row with an empty name; both paths show
        ' the same message.
        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az6.Text = "0000"
            listusu.Calendario_az6.Text = "Seleccione Calendario"
            listusu.año_az6.Text = "0000"

        Else
            listusu.Calendario_az6.Text = varia_calendario_busq_cal
            listusu.año_az6.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az7 of listusu, writing Calendario_az7 and año_az7 on success and all three
    ''' az7 boxes on failure.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az7(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        ' Duplicate codes are not rejected; the last row read determines both displayed values.
        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        dbCon.Close()

        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            ' The code placeholder matches the year placeholder, so the slot reads as unset on
            ' screen.
            listusu.cod_Calendario_az7.Text = "0000"
            listusu.Calendario_az7.Text = "Seleccione Calendario"
            listusu.año_az7.Text = "0000"

        Else
            listusu.Calendario_az7.Text = varia_calendario_busq_cal
            listusu.año_az7.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az8 of listusu. Success leaves cod_Calendario_az8 untouched; the failure
    ''' path resets it to "0000".
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az8(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        ' Every row is consumed before the connection is closed, so the reader ends exhausted.
        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        dbCon.Close()

        ' The notification is logged only on the unknown-code path; a successful lookup writes no
        ' log entry.
        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az8.Text = "0000"
            listusu.Calendario_az8.Text = "Seleccione Calendario"
            listusu.año_az8.Text = "0000"

        Else
            listusu.Calendario_az8.Text = varia_calendario_busq_cal
            listusu.año_az8.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az9 of listusu, with the same branch logic as the other slots.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az9(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        ' Each pass copies the current row's name and year, replacing any earlier values.
        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        dbCon.Close()

        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            ' Reset of the three az9 boxes to the same placeholders used by every other slot.
            listusu.cod_Calendario_az9.Text = "0000"
            listusu.Calendario_az9.Text = "Seleccione Calendario"
            listusu.año_az9.Text = "0000"

        Else
            listusu.Calendario_az9.Text = varia_calendario_busq_cal
            listusu.año_az9.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az10 of listusu; the controls written are cod_Calendario_az10,
    ''' Calendario_az10 and año_az10.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az10(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        ' Closed before the branch, so the message box never waits with an open connection.
        dbCon.Close()

        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az10.Text = "0000"
            listusu.Calendario_az10.Text = "Seleccione Calendario"
            listusu.año_az10.Text = "0000"

        Else
            listusu.Calendario_az10.Text = varia_calendario_busq_cal
            listusu.año_az10.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az11 of listusu, sharing the open-query-close pattern of the other slots.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az11(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        ' If several rows share the code, the az11 boxes show the last one read.
        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        dbCon.Close()

        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az11.Text = "0000"
            listusu.Calendario_az11.Text = "Seleccione Calendario"
            listusu.año_az11.Text = "0000"

        Else
            listusu.Calendario_az11.Text = varia_calendario_busq_cal
            listusu.año_az11.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az12 of listusu.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az12(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        dbCon.Close()

        ' An empty name, whether from no row or from an empty column, triggers the message, log
        ' and reset.
        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az12.Text = "0000"
            listusu.Calendario_az12.Text = "Seleccione Calendario"
            listusu.año_az12.Text = "0000"

        Else
            listusu.Calendario_az12.Text = varia_calendario_busq_cal
            listusu.año_az12.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az13 of listusu.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az13(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        dbCon.Close()

        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            ' Failure resets all three az13 boxes, while success below writes only name and year.
            listusu.cod_Calendario_az13.Text = "0000"
            listusu.Calendario_az13.Text = "Seleccione Calendario"
            listusu.año_az13.Text = "0000"

        Else
            listusu.Calendario_az13.Text = varia_calendario_busq_cal
            listusu.año_az13.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az14 of listusu. Its log text differs from the other listusu slots, so
    ''' searching the notifications for one phrasing misses the other.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az14(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        dbCon.Close()

        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            ' The notification text here starts with "Modificacion Usuario" rather than "Modificar
            ' Usuario".
            insertar_notificacion("Modificacion Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az14.Text = "0000"
            listusu.Calendario_az14.Text = "Seleccione Calendario"
            listusu.año_az14.Text = "0000"

        Else
            listusu.Calendario_az14.Text = varia_calendario_busq_cal
            listusu.año_az14.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Lookup for slot az15 of listusu, the last numbered slot on that form.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az15(ByVal id As String)

        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")


        End While
        dbCon.Close()

        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            ' Same log text as slots az2 to az13, so the entry does not tell which slot failed.
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az15.Text = "0000"
            listusu.Calendario_az15.Text = "Seleccione Calendario"
            listusu.año_az15.Text = "0000"

        Else
            listusu.Calendario_az15.Text = varia_calendario_busq_cal
            listusu.año_az15.Text = varia_año_busq_cal
        End If
    End Sub
    ''' <summary>
    ''' Same lookup for slot az2 on altausuario instead of listusu. The control names match
    ''' listusu's slot az2 but belong to a different form, and failures log an "Alta Usuario"
    ''' notification.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az2(ByVal id As String)
        Dim cmd_busq_cal As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim reader_busq_cal As IDataReader
        Dim varia_calendario_busq_cal As String
        Dim varia_año_busq_cal As String

        varia_calendario_busq_cal = ""

        varia_año_busq_cal = ""
        cmd_busq_cal.Connection = dbCon


        cmd_busq_cal.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        cmd_busq_cal.Parameters.AddWithValue("@id", If(id, ""))

        cmd_busq_cal.CommandType = CommandType.Text
        reader_busq_cal = cmd_busq_cal.ExecuteReader()

        ' Each matching row replaces the previous values; with no rows both stay empty.
        While reader_busq_cal.Read()
            varia_calendario_busq_cal = reader_busq_cal("nombre_Calendario")
            varia_año_busq_cal = reader_busq_cal("ANO")

        End While
        dbCon.Close()

        If varia_calendario_busq_cal = "" Then
            MsgBox("Codigo de Calendario desconocido")
            ' Logged with the "Alta Usuario" prefix, which separates these failures from those of
            ' the listusu and tipos_de_cursos lookups.
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az2.Text = "0000"
            altausuario.Calendario_az2.Text = "Seleccione Calendario"
            altausuario.año_az2.Text = "0000"

        Else
            ' On success only the name and year boxes of altausuario change; cod_Calendario_az2
            ' keeps its current text.
            altausuario.Calendario_az2.Text = varia_calendario_busq_cal
            altausuario.año_az2.Text = varia_año_busq_cal

        End If
    End Sub
End Class
