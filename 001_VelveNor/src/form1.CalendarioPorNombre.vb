' Looks up a calendar by its name in the MySQL table listado_calendarios and copies the calendar's
' code and year into text boxes on another form. Every public method here runs the same steps on
' the shared connection dbCon: close it if it exists, reopen it, run a parameterized SELECT, keep
' codigo_calendario and aNo from the last row read, then close it again. If a code was found, it
' is left-padded with zeros to four characters and written, with the year, into the method's
' target form. Otherwise the method shows a message, records a notification through
' insertar_notificacion, and resets the target fields to "0000" and "Seleccione Calendario". The
' methods differ only in which form and which controls they write to.
Imports MySql.Data.MySqlClient
Imports NITGEN.SDK.NBioBSP
Imports System.Web
Imports System.DirectoryServices
Imports KNet.Core
Imports System.IO.Ports
Imports System.Data.OleDb

Partial Public Class form1
    Inherits Form

    '---funciones---
    Public Sub busqu_calendarios_calendario_nombre_mig2(ByVal nombre As String)
        Dim comando As New MySqlCommand
        ' VB string equality treats Nothing and "" as equal, so a null or empty name returns here
        ' before the connection is touched and without any message or notification.
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        ' dbCon is shared with the rest of form1 and may still be open from an earlier call. It is
        ' closed first so that the Open call below starts from a closed connection.
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        ' The name is compared with nombre_Calendario through a bound parameter rather than by
        ' concatenating it into the SQL text.
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader()
        ' Each row read overwrites codigo and ano, so if several calendars share the name, only
        ' the last row returned is kept. The query has no ORDER BY, so which row that is depends
        ' on the server.
        While lector.Read()
            codigo = lector.Item("codigo_calendario")
            ano = lector.Item("aNo")
        End While
        ' The connection is closed before any message box is shown, so it is not held open while
        ' the dialog waits for the user.
        dbCon.Close()
        ' codigo stays empty only when no row matched the name or the stored code is itself empty.
        ' Either case is treated as an unknown calendar.
        If codigo = "" Then
            ' Shows a modal message, then logs the notification with the second argument "0", as
            ' every failure branch in this file does.
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Migracion - Codigo de Calendario Desconocido", "0")
            ' Resetting the code and year to "0000" and the calendar name to the prompt text
            ' leaves the form with placeholder values instead of those of an earlier selection.
            migracion_Calendario.cod_Calendario2.Text = "0000"
            migracion_calendario.año_calendario2.Text = "0000"
            migracion_calendario.calendario2.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' Left-pads the code to at least four characters, so "7" becomes "0007" and "123"
            ' becomes "0123". Codes that are already four or more characters long, such as
            ' "12345", are left unchanged.
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            migracion_Calendario.cod_Calendario2.Text = codigo
            ' The year is written exactly as read, with no padding or validation.
            migracion_calendario.año_calendario2.Text = ano
        End If

    End Sub

    ''' <summary>
    ''' Same lookup, filling altausuario's cod_calendario and año_Calendario on a match, or
    ''' resetting those two controls and calendario when nothing is found.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_alta_usuario(ByVal nombre As String)
        Dim comando As New MySqlCommand
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        ' The connection was closed just above, so this Open acts on a closed connection.
        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader()
        While lector.Read()
            codigo = lector.Item("codigo_calendario")
            ano = lector.Item("aNo")
        End While
        dbCon.Close()
        ' An empty code, whether because no row matched or because the stored value is empty,
        ' takes the failure branch.
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_calendario.Text = "0000"
            altausuario.año_Calendario.Text = "0000"
            altausuario.calendario.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' Same zero padding to four characters: "42" becomes "0042".
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            altausuario.cod_calendario.Text = codigo
            altausuario.año_Calendario.Text = ano
        End If

    End Sub

    ''' <summary>
    ''' Same lookup, writing to the cod_calendario, año_calendario and calendario controls of
    ''' listusu.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario(ByVal nombre As String)
        Dim comando As New MySqlCommand
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        ' The reader is not closed explicitly; closing dbCon right after the loop ends the read.
        lector = comando.ExecuteReader()
        While lector.Read()
            codigo = lector.Item("codigo_calendario")
            ano = lector.Item("aNo")
        End While
        dbCon.Close()
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_calendario.Text = "0000"
            listusu.año_calendario.Text = "0000"
            listusu.calendario.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' The padding loop runs zero times once the code has four or more characters.
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            listusu.cod_calendario.Text = codigo
            listusu.año_calendario.Text = ano
        End If

    End Sub


    ''' <summary>
    ''' Same lookup for altausuario's _az1 controls: cod_Calendario_az1, año_az1 and, on failure,
    ''' Calendario_az1.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_alta_usuario_Az1(ByVal nombre As String)
        Dim comando As New MySqlCommand
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader()
        While lector.Read()
            ' codigo_calendario is read into a String, so padding below works on its text form.
            codigo = lector.Item("codigo_calendario")
            ano = lector.Item("aNo")
        End While
        dbCon.Close()
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az1.Text = "0000"
            altausuario.año_az1.Text = "0000"
            altausuario.Calendario_az1.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' For example, a stored code of 5 reaches the control as "0005".
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            altausuario.cod_Calendario_az1.Text = codigo
            altausuario.año_az1.Text = ano
        End If

    End Sub

    ''' <summary>
    ''' Same lookup for the _az1 controls on listusu.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az1(ByVal nombre As String)
        Dim comando As New MySqlCommand
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader()
        While lector.Read()
            codigo = lector.Item("codigo_calendario")
            ' The year column is named aNo and is copied without change into año_az1.
            ano = lector.Item("aNo")
        End While
        dbCon.Close()
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az1.Text = "0000"
            listusu.año_az1.Text = "0000"
            listusu.Calendario_az1.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' The loop adds one zero per pass until the length reaches four, so "" would never get
            ' here; an empty code is handled by the branch above.
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            listusu.cod_Calendario_az1.Text = codigo
            listusu.año_az1.Text = ano
        End If

    End Sub

    ''' <summary>
    ''' Same lookup for the _az1 controls on tipos_de_cursos.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_tipo_curso_Az1(ByVal nombre As String)
        Dim comando As New MySqlCommand
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader()
        While lector.Read()
            codigo = lector.Item("codigo_calendario")
            ano = lector.Item("aNo")
        End While
        dbCon.Close()
        ' A name that matches no row leaves codigo at the "" set before the query.
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            tipos_de_cursos.cod_Calendario_az1.Text = "0000"
            tipos_de_cursos.año_az1.Text = "0000"
            tipos_de_cursos.Calendario_az1.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' For example, "15" passes through "015" to become "0015".
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            tipos_de_cursos.cod_Calendario_az1.Text = codigo
            tipos_de_cursos.año_az1.Text = ano
        End If

    End Sub

    ''' <summary>
    ''' Same lookup for tipos_de_cursos. On a match it writes into cod_calendario_az1_mod and
    ''' año_az1_mod.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_tipo_curso_Az1_mod(ByVal nombre As String)
        Dim comando As New MySqlCommand
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader()
        While lector.Read()
            codigo = lector.Item("codigo_calendario")
            ano = lector.Item("aNo")
        End While
        ' Closed before the branch, as in the other methods, so no path leaves the connection
        ' open.
        dbCon.Close()
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            tipos_de_cursos.cod_Calendario_az1.Text = "0000"
            tipos_de_cursos.año_az1.Text = "0000"
            tipos_de_cursos.Calendario_az1.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' Padding is identical to the other methods: "3" becomes "0003".
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            tipos_de_cursos.cod_calendario_az1_mod.Text = codigo
            tipos_de_cursos.año_az1_mod.Text = ano
        End If

    End Sub


    ''' <summary>
    ''' Same lookup for the _az1 controls on Alta_tipo_de_codigo_de_Acceso_temporal.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_alta_tipo_codigo_Az1(ByVal nombre As String)
        Dim comando As New MySqlCommand
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        ' ExecuteReader runs the parameterized SELECT; zero rows simply skip the loop.
        lector = comando.ExecuteReader()
        While lector.Read()
            codigo = lector.Item("codigo_calendario")
            ano = lector.Item("aNo")
        End While
        dbCon.Close()
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            Alta_tipo_de_codigo_de_Acceso_temporal.cod_Calendario_az1.Text = "0000"
            Alta_tipo_de_codigo_de_Acceso_temporal.año_az1.Text = "0000"
            Alta_tipo_de_codigo_de_Acceso_temporal.Calendario_az1.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' For example, a stored code of "9" becomes "0009".
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            Alta_tipo_de_codigo_de_Acceso_temporal.cod_Calendario_az1.Text = codigo
            Alta_tipo_de_codigo_de_Acceso_temporal.año_az1.Text = ano
        End If

    End Sub

    ''' <summary>
    ''' Same lookup for the _az1 controls on Modificar_tipo_de_codigo_de_Acceso_temporal.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_tipo_codigo_Az1(ByVal nombre As String)
        Dim comando As New MySqlCommand
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader()
        While lector.Read()
            codigo = lector.Item("codigo_calendario")
            ano = lector.Item("aNo")
        End While
        ' The connection is closed on both outcomes before any UI update.
        dbCon.Close()
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            Modificar_tipo_de_codigo_de_Acceso_temporal.cod_Calendario_az1.Text = "0000"
            Modificar_tipo_de_codigo_de_Acceso_temporal.año_az1.Text = "0000"
            Modificar_tipo_de_codigo_de_Acceso_temporal.Calendario_az1.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' A four-character code such as "1234" is written unchanged.
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            Modificar_tipo_de_codigo_de_Acceso_temporal.cod_Calendario_az1.Text = codigo
            Modificar_tipo_de_codigo_de_Acceso_temporal.año_az1.Text = ano
        End If

    End Sub


    ''' <summary>
    ''' Same lookup for the _az2 controls on listusu.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az2(ByVal nombre As String)
        Dim comando As New MySqlCommand
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader()
        While lector.Read()
            codigo = lector.Item("codigo_calendario")
            ano = lector.Item("aNo")
        End While
        ' Closing here means the next lookup on dbCon again starts from a closed connection.
        dbCon.Close()
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az2.Text = "0000"
            listusu.año_az2.Text = "0000"
            listusu.Calendario_az2.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' For example, "88" becomes "0088" in cod_Calendario_az2.
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            listusu.cod_Calendario_az2.Text = codigo
            listusu.año_az2.Text = ano
        End If

    End Sub

    ''' <summary>
    ''' Same lookup for the _az3 controls on listusu.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az3(ByVal nombre As String)
        Dim comando As New MySqlCommand
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader()
        ' If two rows share the name, the second one's code and year win.
        While lector.Read()
            codigo = lector.Item("codigo_calendario")
            ano = lector.Item("aNo")
        End While
        dbCon.Close()
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az3.Text = "0000"
            listusu.año_az3.Text = "0000"
            listusu.Calendario_az3.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' For example, "456" becomes "0456".
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            listusu.cod_Calendario_az3.Text = codigo
            listusu.año_az3.Text = ano
        End If

    End Sub

    ''' <summary>
    ''' Same lookup for the _az4 controls on listusu.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az4(ByVal nombre As String)
        Dim comando As New MySqlCommand
        If nombre = "" Or nombre = vbNullString Then Exit Sub
        If Not dbCon Is Nothing Then dbCon.Close()
        Dim lector As IDataReader
        Dim codigo As String
        Dim ano As String

        dbCon.Open()
        codigo = ""
        comando.Connection = dbCon
        comando.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
        comando.Parameters.AddWithValue("@nombre", nombre)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader()
        While lector.Read()
            codigo = lector.Item("codigo_calendario")
            ano = lector.Item("aNo")
        End While
        ' The connection is closed before the result is checked, as in every method above.
        dbCon.Close()
        If codigo = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az4.Text = "0000"
            listusu.año_az4.Text = "0000"
            listusu.Calendario_az4.Text = "Seleccione Calendario"

            Exit Sub
        Else
            ' The last method pads the same way: "1" becomes "0001".
            While Len(codigo) < 4
                codigo = "0" + codigo
            End While
            ' The code and year are written only on a match; the failure branch above has already
            ' exited.
            listusu.cod_Calendario_az4.Text = codigo
            listusu.año_az4.Text = ano
        End If

    End Sub


End Class
