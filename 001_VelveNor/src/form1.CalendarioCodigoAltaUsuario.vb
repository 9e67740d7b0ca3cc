' Looks up calendars in the MySQL table listado_Calendarios and copies what it finds into controls
' on other forms. The methods numbered az3 through az15 take a calendar code and fill the name and
' year boxes of the matching numbered slot on altausuario. The two name-based methods take a
' calendar name and fill the code and year: one fills Calendario_Laboral, including its event
' fields, and the other fills migracion_calendario. All of them share the connection dbCon,
' closing it before they reopen it and closing it again once the reader is drained, so they can be
' called one after another. An unknown key shows a message box, logs the failure through
' insertar_notificacion and resets the target controls to placeholder values.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Public Sub busqu_calendario_calendario_alta_usuario_az3(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        ' Open throws on a connection that is already open, so closing first lets this method run
        ' whether or not an earlier caller left dbCon open.
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        ' Both values start empty, so the test after the loop can tell that no row matched.
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        ' If several rows share the code, each row overwrites the previous one and the last row
        ' returned wins. With no rows the loop body never runs and both values stay empty.
        While lector.Read
            ' A NULL name or year cannot convert to String and raises an exception.
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        ' The connection is closed before any message box appears, so it is not held open while
        ' the dialog waits for the user.
        dbCon.Close()
        ' An empty name covers two cases, a code with no row and a row whose name is stored as an
        ' empty string, and both are reported as unknown.
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            ' MsgBox blocks, so the notification is written only after the user has dismissed the
            ' message.
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            ' The code and year are reset to "0000" and the name to the placeholder, so the user
            ' has to choose again.
            altausuario.cod_Calendario_az3.Text = "0000"
            altausuario.Calendario_az3.Text = "Seleccione Calendario"
            altausuario.año_az3.Text = "0000"
        Else
            ' On a hit only the name and year are written. The code box keeps the text the user
            ' entered, and unlike the name-based lookups below, no zero padding is applied.
            altausuario.Calendario_az3.Text = nombre
            altausuario.año_az3.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as slot 3 but it writes to the az4 controls. A change to the query or to the
    ''' not-found handling has to be repeated in every numbered method to keep the slots consistent.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az4(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az4.Text = "0000"
            altausuario.Calendario_az4.Text = "Seleccione Calendario"
            altausuario.año_az4.Text = "0000"
        Else
            altausuario.Calendario_az4.Text = nombre
            altausuario.año_az4.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Slot 5 copy. It shares dbCon with the other methods, so calling it while another lookup's
    ''' reader is still being read would close that lookup's connection underneath it.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az5(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az5.Text = "0000"
            altausuario.Calendario_az5.Text = "Seleccione Calendario"
            altausuario.año_az5.Text = "0000"
        Else
            altausuario.Calendario_az5.Text = nombre
            altausuario.año_az5.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Slot 6 copy. On an unknown code the code box becomes "0000", so if that box's text is passed
    ''' back in, the next lookup searches for code "0000".
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az6(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az6.Text = "0000"
            altausuario.Calendario_az6.Text = "Seleccione Calendario"
            altausuario.año_az6.Text = "0000"
        Else
            altausuario.Calendario_az6.Text = nombre
            altausuario.año_az6.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Slot 7 copy. The query uses SELECT *, yet only nombre_Calendario and ANO are read from the
    ''' row.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az7(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az7.Text = "0000"
            altausuario.Calendario_az7.Text = "Seleccione Calendario"
            altausuario.año_az7.Text = "0000"
        Else
            altausuario.Calendario_az7.Text = nombre
            altausuario.año_az7.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Slot 8 copy. The not-found branch writes all three controls, while the found branch writes
    ''' only the name and year.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az8(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az8.Text = "0000"
            altausuario.Calendario_az8.Text = "Seleccione Calendario"
            altausuario.año_az8.Text = "0000"
        Else
            altausuario.Calendario_az8.Text = nombre
            altausuario.año_az8.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Slot 9 copy. Because the last matching row wins, duplicate codes in the table silently show
    ''' the final row's name and year.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az9(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az9.Text = "0000"
            altausuario.Calendario_az9.Text = "Seleccione Calendario"
            altausuario.año_az9.Text = "0000"
        Else
            altausuario.Calendario_az9.Text = nombre
            altausuario.año_az9.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Slot 10 copy. The placeholder "Seleccione Calendario" is what this slot shows after a failed
    ''' lookup.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az10(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az10.Text = "0000"
            altausuario.Calendario_az10.Text = "Seleccione Calendario"
            altausuario.año_az10.Text = "0000"
        Else
            altausuario.Calendario_az10.Text = nombre
            altausuario.año_az10.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Slot 11 copy. The message text and notification label are the same as in every other slot,
    ''' so the log does not record which slot failed.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az11(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az11.Text = "0000"
            altausuario.Calendario_az11.Text = "Seleccione Calendario"
            altausuario.año_az11.Text = "0000"
        Else
            altausuario.Calendario_az11.Text = nombre
            altausuario.año_az11.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Slot 12 copy. An empty id still runs the query; it is not filtered out the way the
    ''' name-based lookups filter an empty name.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az12(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az12.Text = "0000"
            altausuario.Calendario_az12.Text = "Seleccione Calendario"
            altausuario.año_az12.Text = "0000"
        Else
            altausuario.Calendario_az12.Text = nombre
            altausuario.año_az12.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Slot 13 copy. Year and name are set together on success, so they always come from the same
    ''' row.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az13(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az13.Text = "0000"
            altausuario.Calendario_az13.Text = "Seleccione Calendario"
            altausuario.año_az13.Text = "0000"
        Else
            altausuario.Calendario_az13.Text = nombre
            altausuario.año_az13.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Slot 14 copy. Its controls follow the same naming pattern with the 14 suffix.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az14(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az14.Text = "0000"
            altausuario.Calendario_az14.Text = "Seleccione Calendario"
            altausuario.año_az14.Text = "0000"
        Else
            altausuario.Calendario_az14.Text = nombre
            altausuario.año_az14.Text = ano
        End If
    End Sub
    ''' <summary>
    ''' Slot 15 copy, the highest numbered slot here.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az15(ByVal id As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim nombre As String = ""
        Dim ano As String = ""

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            nombre = lector("nombre_Calendario")
            ano = lector("ANO")
        End While
        dbCon.Close()
        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az15.Text = "0000"
            altausuario.Calendario_az15.Text = "Seleccione Calendario"
            altausuario.año_az15.Text = "0000"
        Else
            altausuario.Calendario_az15.Text = nombre
            altausuario.año_az15.Text = ano
        End If
    End Sub

    ''' <summary>
    ''' Loads a calendar by name into Calendario_Laboral: its zero-padded code, its year, and the
    ''' last-event fields stored on the same row.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre(ByVal nombre As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        ' In Visual Basic, comparing a String with = Nothing is also true for "", so both tests
        ' accept null and empty input alike. The early exit happens before the connection or any
        ' control is touched, leaving the form as it was.
        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If

        dbCon.Open()
        ' codigo starts empty because it serves as the found or not-found flag. The event
        ' variables have no initial value and stay Nothing if they are never read.
        Dim codigo As String = ""
        Dim descripcion As String
        Dim año As String
        Dim fecha As String
        Dim hora As String
        Dim numero_ultima_entrada As String
        Dim competicion As String
        ' The event boxes are cleared before the query, so an unknown name leaves them blank
        ' instead of showing the previous calendar's event.
        Calendario_Laboral.ult_num_entr.Text = ""
        Calendario_Laboral.desc_Event.Text = ""
        Calendario_Laboral.fech_Event.Text = ""
        Calendario_Laboral.compe_event.Text = ""
        Calendario_Laboral.hora_Event.Text = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            ' Code and year are read outside the Try, so a NULL in either one raises out of the
            ' method before dbCon.Close runs. The close-before-open step at the start of the next
            ' lookup still lets that lookup open the connection.
            codigo = lector("codigo_calendario")
            año = lector("aNo")
            ' The event columns are read in order inside the Try. An exception at any of them,
            ' such as a NULL, is swallowed and the remaining columns of that row are skipped,
            ' keeping whatever an earlier row set or leaving them Nothing. For example, a NULL
            ' description skips the date, hour, entry number and competition as well.
            Try

                descripcion = lector("descripcion_Evento")
                fecha = lector("fecha_Evento")
                hora = lector("hora_Evento")
                numero_ultima_entrada = lector("numero_ultima_entrada_evento")
                competicion = lector("competicion_evento")
            Catch ex As Exception

            End Try
        End While
        dbCon.Close()
        ' Unlike the numbered methods, this test uses the code rather than the name, so a row
        ' found by name but holding an empty code is also reported as unknown.
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            ' Code and year are reset to "0000" and the calendario control to the placeholder,
            ' while the event boxes stay blank from the clearing above.
            Calendario_Laboral.cod_calendario.Text = "0000"
            Calendario_Laboral.año_Calendario.Text = "0000"
            Calendario_Laboral.calendario.Text = "Seleccione Calendario"

        Else
            ' Left-pads the code with zeros to four characters. For example, 7 becomes 0007 after
            ' three passes and 123 becomes 0123, while a code that is already four or more
            ' characters long, such as 12345, is left unchanged.
            While Len(codigo) < 4
                codigo = "0" & codigo
            End While
            Calendario_Laboral.cod_calendario.Text = codigo
            Calendario_Laboral.año_Calendario.Text = año
            ' These values come from the last row read. Any that were never assigned are Nothing,
            ' and the box shows nothing for them.
            Calendario_Laboral.ult_num_entr.Text = numero_ultima_entrada
            Calendario_Laboral.desc_Event.Text = descripcion
            Calendario_Laboral.fech_Event.Text = fecha
            Calendario_Laboral.hora_Event.Text = hora
            Calendario_Laboral.compe_event.Text = competicion
        End If
    End Sub

    ''' <summary>
    ''' Name lookup for the migracion_calendario form. It reads only code and year, with no event
    ''' fields and no Try, so a NULL in either column raises an exception.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mig(ByVal nombre As String)
        Dim comando As New MySqlCommand
        Dim lector As IDataReader
        ' Same early exit as the name lookup above, taken before any control on
        ' migracion_calendario is changed.
        If nombre = "" Or nombre = Nothing Then
            Exit Sub
        End If

        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim codigo As String = ""
        Dim año As String

        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader
        While lector.Read
            codigo = lector("codigo_calendario")
            ' With several rows of the same name, the code and year both come from the last row,
            ' so they stay paired.
            año = lector("aNo")
        End While
        dbCon.Close()
        ' As in the other name lookup, the code decides found or not found, and an empty code
        ' counts as unknown.
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            ' The notification label starts with Migracion, which keeps this failure apart from
            ' the Alta Usuario entries written by the other methods.
            insertar_notificacion("Migracion - Codigo de Calendario Desconocido", "0")
            migracion_calendario.cod_calendario.Text = "0000"
            migracion_calendario.año_Calendario.Text = "0000"
            migracion_calendario.calendario.Text = "Seleccione Calendario"

        Else
            ' Same four-character zero padding, so a short code is shown in the same four-digit
            ' form as the "0000" reset value.
            While Len(codigo) < 4
                codigo = "0" & codigo
            End While
            migracion_calendario.cod_calendario.Text = codigo
            migracion_calendario.año_Calendario.Text = año
        End If
    End Sub

End Class
