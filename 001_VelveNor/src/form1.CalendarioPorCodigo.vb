' Handles the turnstile reader numbered 11, removes expired rows from the List_inc_temp table on a
' timer, opens the configuration and calendar dialogs, and looks up work calendars by code. Reader
' 11 events go either to the fingerprint handler or to the tag handler, depending on a flag held
' in a form control. Every database method closes and reopens the shared connection dbCon before
' it queries. Only the timer also uses dbCon2, for deletes made while a reader is still open on
' dbCon. The calendar lookups all query listado_Calendarios with the same parameterised SELECT and
' differ only in which form's controls receive the name and year.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Web.HttpServerUtility
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports Exceso_Horario = VelveNor.form1
Imports NBioBSPCOMLib

Partial Public Class form1
    Inherits System.Windows.Forms.Form


#Region " Codigo tornos molinetes Ambas direcciones "
    ''' <summary>
    ''' Fingerprint input from reader 11 is passed straight to TrataFP11 with its instruction and
    ''' data strings unchanged.
    ''' </summary>
    Private Sub KBIOMAXctl11_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl11.AnsInputFP
        TrataFP11(Ins, Data)
    End Sub

    ''' <summary>
    ''' UART input from reader 11 has two routes. When rfact_11 holds exactly "1", the data is
    ''' handled as a tag read, using the values in z_rfid_11 and IE_rfid_11 and the reader id "11".
    ''' Any other text, including empty, sends the data to the same fingerprint path that AnsInputFP
    ''' uses.
    ''' </summary>
    Private Sub KBIOMAXctl11_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl11.AnsInputUART


        ' Pending window messages are processed before the input is routed, so other events,
        ' including another read, can run here before this one is handled.
        Application.DoEvents()
        If rfact_11.Text = "1" Then
            gestion_lectura_tag(z_rfid_11.Text, Data, IE_rfid_11.Text, "11")
        Else
            TrataFP11(Ins, Data)
        End If

    End Sub

#End Region


#Region " Fin de horario sin marcar el dia siguiente"

    ''' <summary>
    ''' Runs on every tick. It deletes each List_inc_temp row whose hora, compared to the minute, is
    ''' earlier than the current clock time. The tu_10 indicator is coloured only while
    ''' Timer_revision_timers is enabled: dark green while the scan runs and red when it ends.
    ''' </summary>
    Private Sub Timer10_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer10.Tick
        If Timer_revision_timers.Enabled = True Then
            tu_10.BackColor = Color.DarkGreen
            ' The tick runs on the UI thread, so the colour change is painted only if Refresh
            ' forces it before the database work blocks the form.
            Me.Refresh()
        End If


        ' The empty Catch swallows any connection, query or conversion error. A failed pass
        ' therefore skips its remaining rows silently, still turns the indicator red, and is
        ' retried on the next tick.
        Try
            ' buscar tabla lista_inc_temporal

            If Not dbCon Is Nothing Then
                ' Opening a connection that is already open throws, so dbCon is closed first. This
                ' also recovers a connection left open by an earlier failed pass or by another
                ' method.
                dbCon.Close()
            End If
            dbCon.Open()

            Dim dbCmd As MySqlCommand
            dbCmd = New MySqlCommand

            dbCmd.Connection = dbCon
            ' Every row is read and filtered on the client. Only the time of day in hora is used,
            ' and no date is compared.
            dbCmd.CommandText = ("SELECT * FROM List_inc_temp")

            dbCmd.CommandType = CommandType.Text
            Dim reader2 As IDataReader
            reader2 = dbCmd.ExecuteReader()

            While reader2.Read
                ' The initial value is replaced at once by the row's hora, which is converted to
                ' Date implicitly. A value that cannot be converted throws into the outer Catch
                ' and ends the pass.
                Dim hora_seg As Date = "00:00:00"


                hora_seg = reader2("hora")

                ' Both sides are zero-padded 24-hour strings, so comparing them as text matches
                ' time order. With hora 08:30 at 08:31, "08:30" < "08:31" and the row is deleted.
                ' A row with hora 08:31 is kept until the clock reaches 08:32.
                If hora_seg.ToString("HH:mm") < Now.ToString("HH:mm") Then

                    Dim consulta As String

                    ' The delete cannot run on dbCon while reader2 is still open on it, so a
                    ' second connection is closed, reopened and closed again for each expired row.
                    If Not dbCon2 Is Nothing Then
                        dbCon2.Close()
                    End If
                    dbCon2.Open()

                    Dim dbCmd3 As MySqlCommand
                    consulta = "Delete from List_inc_temp where ID = @id;"
                    dbCmd3 = New MySqlCommand

                    dbCmd3.CommandText = consulta
                    ' The ID comes from the row the reader is positioned on, so each delete
                    ' removes exactly the row that was just tested.
                    dbCmd3.Parameters.AddWithValue("@id", reader2("ID"))
                    dbCmd3.CommandType = CommandType.Text
                    dbCmd3.Connection = dbCon2
                    dbCmd3.ExecuteNonQuery()



                    dbCon2.Close()

                Else

                End If

            End While
            ' The reader is closed before dbCon, so the shared connection is free for the next
            ' method that reopens it.
            reader2.Close()
            reader2 = Nothing

            dbCon.Close()
        Catch
        End Try

        ' The red colour marks the end of a pass, whether it succeeded or hit the Catch.
        If Timer_revision_timers.Enabled = True Then

            tu_10.BackColor = Color.Red
            Me.Refresh()
        End If
    End Sub

#End Region

#Region "Opcion Menu Configuracion"

    ' Opcion de  configuracion con los nuevos codigos de configuracion
    Private Sub ConfiguracionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguracionToolStripMenuItem1.Click
        ' The menu item goes through configuracion_c, so other code can open the same dialog
        ' without a menu click.
        configuracion_c()
    End Sub
    Public Sub configuracion_c()
        ' ShowDialog blocks the caller until the configuration form is closed.
        Configuracion.ShowDialog()
    End Sub

#End Region

#Region "Calendario sub opcion pruebas"
    Private Sub CalendariosPruebasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalendariosPruebasToolStripMenuItem.Click
        ' Both lists are filled before the dialog opens, because ShowDialog blocks, so nothing
        ' after it runs until the calendar form is closed.
        llenar_listado_calendarios()
        llenar_tramos_horarios()
        Calendario_Laboral.ShowDialog()
    End Sub

#End Region

#Region "Cargar Usuario segun cod calendario"

    ''' <summary>
    ''' Looks up a work calendar by code and fills Calendario_Laboral. If several rows share the
    ''' code, the last one read wins. No row, or a row with an empty name, counts as unknown, and
    ''' the code and year are reset to "0000". A NULL name or year throws to the caller, since
    ''' there is no handler here. The methods below follow the same pattern for other screens.
    ''' </summary>
    Public Sub busqu_calendario_calendario(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        ' Closing first lets the lookup reopen dbCon even if an earlier method left it open.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""
        ano = ""

        dbCmd.Connection = dbCon


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

        End While
        ' Closing the connection also ends the still-open reader. Nothing is read after this
        ' point.
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            Calendario_Laboral.cod_calendario.Text = "0000"
            Calendario_Laboral.calendario.Text = "Seleccione Calendario"
            Calendario_Laboral.año_Calendario.Text = "0000"

            ' Clearing the data source removes rows left over from a calendar shown earlier.
            Calendario_Laboral.datagrid1.DataSource = Nothing

            Exit Sub
        Else
            Calendario_Laboral.calendario.Text = nombre
            Calendario_Laboral.año_Calendario.Text = ano
            ' The calendar's detail is loaded only for a known code, and only after the shared
            ' connection has been closed.
            llenar_calendario_calendario(id)

        End If

    End Sub

    ''' <summary>
    ''' Same lookup for the first calendar on migracion_calendario. On an unknown code, only the
    ''' code and name are reset, so the year field keeps whatever value it held before.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mig(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""
        ano = ""

        dbCmd.Connection = dbCon


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

        End While
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            migracion_calendario.cod_calendario.Text = "0000"
            migracion_calendario.calendario.Text = "Seleccione Calendario"

            Exit Sub
        Else
            migracion_calendario.calendario.Text = nombre
            migracion_calendario.año_Calendario.Text = ano

        End If

    End Sub

    ''' <summary>
    ''' Same lookup for the second group of fields on migracion_calendario (cod_Calendario2,
    ''' calendario2, año_calendario2). On an unknown code, año_calendario2 is left unchanged here as
    ''' well.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mig2(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""
        ano = ""

        dbCmd.Connection = dbCon


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

        End While
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            migracion_calendario.cod_Calendario2.Text = "0000"
            migracion_calendario.calendario2.Text = "Seleccione Calendario"

            Exit Sub
        Else
            migracion_calendario.calendario2.Text = nombre
            migracion_calendario.año_calendario2.Text = ano

        End If

    End Sub


    ''' <summary>
    ''' Fills the calendar name and year on the altausuario form. An unknown code resets the code,
    ''' name and year fields there.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""
        ano = ""

        dbCmd.Connection = dbCon


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

        End While
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_calendario.Text = "0000"
            altausuario.calendario.Text = "Seleccione Calendario"
            altausuario.año_Calendario.Text = "0000"

            Exit Sub
        Else
            altausuario.calendario.Text = nombre
            altausuario.año_Calendario.Text = ano

        End If

    End Sub
    ''' <summary>
    ''' Fills the calendar name and year on the listusu form, with the same reset to "0000" for an
    ''' unknown code.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""
        ano = ""

        dbCmd.Connection = dbCon


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

        End While
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_calendario.Text = "0000"
            listusu.calendario.Text = "Seleccione Calendario"
            listusu.año_Calendario.Text = "0000"

            Exit Sub
        Else
            listusu.calendario.Text = nombre
            listusu.año_Calendario.Text = ano

        End If

    End Sub

    ''' <summary>
    ''' Same lookup, writing to the _az1 group of fields on altausuario instead of its main calendar
    ''' fields.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_usuario_az1(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""
        ano = ""

        dbCmd.Connection = dbCon


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

        End While
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            altausuario.cod_Calendario_az1.Text = "0000"
            altausuario.Calendario_az1.Text = "Seleccione Calendario"
            altausuario.año_az1.Text = "0000"

            Exit Sub
        Else
            altausuario.Calendario_az1.Text = nombre
            altausuario.año_az1.Text = ano

        End If

    End Sub
    ''' <summary>
    ''' Same lookup, writing to the _az1 group of fields on listusu.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_usuario_az1(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""
        ano = ""

        dbCmd.Connection = dbCon


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

        End While
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            listusu.cod_Calendario_az1.Text = "0000"
            listusu.Calendario_az1.Text = "Seleccione Calendario"
            listusu.año_az1.Text = "0000"

            Exit Sub
        Else
            listusu.Calendario_az1.Text = nombre
            listusu.año_az1.Text = ano

        End If

    End Sub

    ''' <summary>
    ''' Same lookup, writing to the _az1 fields on tipos_de_cursos.
    ''' </summary>
    Public Sub busqu_calendario_calendario_tipo_cursos_az1(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""
        ano = ""

        dbCmd.Connection = dbCon


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

        End While
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("Modificar Usuario - Codigo de Calendario Desconocido", "0")
            tipos_de_cursos.cod_Calendario_az1.Text = "0000"
            tipos_de_cursos.Calendario_az1.Text = "Seleccione Calendario"
            tipos_de_cursos.año_az1.Text = "0000"

            Exit Sub
        Else
            tipos_de_cursos.Calendario_az1.Text = nombre
            tipos_de_cursos.año_az1.Text = ano

        End If

    End Sub


    ''' <summary>
    ''' Same lookup for Alta_tipo_de_codigo_de_Acceso_temporal. It logs its own notification text
    ''' instead of the user-edit one.
    ''' </summary>
    Public Sub busqu_calendario_calendario_alta_tipo_codigos_az1(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""
        ano = ""

        dbCmd.Connection = dbCon


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

        End While
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("alta tipo codigo acceso temporal Usuario - Codigo de Calendario Desconocido", "0")
            Alta_tipo_de_codigo_de_Acceso_temporal.cod_Calendario_az1.Text = "0000"
            Alta_tipo_de_codigo_de_Acceso_temporal.Calendario_az1.Text = "Seleccione Calendario"
            Alta_tipo_de_codigo_de_Acceso_temporal.año_az1.Text = "0000"

            Exit Sub
        Else
            Alta_tipo_de_codigo_de_Acceso_temporal.Calendario_az1.Text = nombre
            Alta_tipo_de_codigo_de_Acceso_temporal.año_az1.Text = ano

        End If

    End Sub
    ''' <summary>
    ''' Same lookup for Modificar_tipo_de_codigo_de_Acceso_temporal. It logs the same notification
    ''' text as the alta variant above.
    ''' </summary>
    Public Sub busqu_calendario_calendario_mod_tipo_codigos_az1(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""
        ano = ""

        dbCmd.Connection = dbCon


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

        End While
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("alta tipo codigo acceso temporal Usuario - Codigo de Calendario Desconocido", "0")
            Modificar_tipo_de_codigo_de_Acceso_temporal.cod_Calendario_az1.Text = "0000"
            Modificar_tipo_de_codigo_de_Acceso_temporal.Calendario_az1.Text = "Seleccione Calendario"
            Modificar_tipo_de_codigo_de_Acceso_temporal.año_az1.Text = "0000"

            Exit Sub
        Else
            Modificar_tipo_de_codigo_de_Acceso_temporal.Calendario_az1.Text = nombre
            Modificar_tipo_de_codigo_de_Acceso_temporal.año_az1.Text = ano

        End If

    End Sub


    ''' <summary>
    ''' Besides the name and year, this lookup copies four event columns from the same row into
    ''' Crear_codigos_de_acceso_temporal. GroupBox2 is shown only when the event description is
    ''' neither empty nor "0".
    ''' </summary>
    Public Sub busqu_calendario_calendario_crear_codigos_az1(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""

        dbCmd.Connection = dbCon

        'datos del evento

        Dim descripcion_evento As String
        Dim fecha_Evento As String
        Dim hora_evento As String
        Dim competicion_Evento As String


        ' The event fields are cleared before the query, so an event from an earlier lookup cannot
        ' stay on screen when the new code has no event data.
        Crear_codigos_de_acceso_temporal.desc_evento.Text = ""
        Crear_codigos_de_acceso_temporal.fech_Evento.Text = ""
        Crear_codigos_de_acceso_temporal.hora_event.Text = ""
        Crear_codigos_de_acceso_temporal.comp_Event.Text = ""


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

            ' datos del evento
            Try
                ' The four columns are read in order, and a missing column or a NULL value stops
                ' the reads at that point. For example, if fecha_Evento is NULL,
                ' descripcion_evento keeps its new value, but the hour and competition keep their
                ' earlier values, or Nothing on the first row.
                descripcion_evento = reader("descripcion_Evento")
                fecha_Evento = reader("fecha_Evento")
                hora_evento = reader("hora_evento")
                competicion_Evento = reader("competicion_evento")

            Catch ex As Exception

            End Try

            ' fin de datos del evento
        End While
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("alta tipo codigo acceso temporal Usuario - Codigo de Calendario Desconocido", "0")
            Crear_codigos_de_acceso_temporal.cod_Calendario_az1.Text = "0000"
            Crear_codigos_de_acceso_temporal.Calendario_az1.Text = "Seleccione Calendario"
            Crear_codigos_de_acceso_temporal.año_az1.Text = "0000"
            ' desc_evento was cleared at the start and is not touched on this path, so for an
            ' unknown code this test always finds "" and hides GroupBox2.
            If Crear_codigos_de_acceso_temporal.desc_evento.Text = "" Or Crear_codigos_de_acceso_temporal.desc_evento.Text = "0" Then

                Crear_codigos_de_acceso_temporal.GroupBox2.Visible = False

            Else

                Crear_codigos_de_acceso_temporal.GroupBox2.Visible = True

            End If

        Else
            Crear_codigos_de_acceso_temporal.Calendario_az1.Text = nombre
            Crear_codigos_de_acceso_temporal.año_az1.Text = ano
            ' Event values that were never assigned are Nothing, and a WinForms control shows
            ' Nothing as empty text, which then makes the description test below hide the group.
            Crear_codigos_de_acceso_temporal.desc_evento.Text = descripcion_evento
            Crear_codigos_de_acceso_temporal.fech_Evento.Text = fecha_Evento
            Crear_codigos_de_acceso_temporal.hora_event.Text = hora_evento
            Crear_codigos_de_acceso_temporal.comp_Event.Text = competicion_Evento

            ' A description of "0" counts the same as an empty one. For example, "0" hides
            ' GroupBox2, while any other non-empty text, such as "Final", shows it.
            If Crear_codigos_de_acceso_temporal.desc_evento.Text = "" Or Crear_codigos_de_acceso_temporal.desc_evento.Text = "0" Then

                Crear_codigos_de_acceso_temporal.GroupBox2.Visible = False

            Else

                Crear_codigos_de_acceso_temporal.GroupBox2.Visible = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same lookup for Kiosko_Comprar_Codigo_Acceso_Temporal. It fills only the name and year, not
    ''' the event fields used by the non-kiosk variant, and logs a kiosk-specific notification for
    ''' an unknown code.
    ''' </summary>
    Public Sub busqu_calendario_calendario_crear_codigos_az1_kiosko(ByVal id As String)
        Dim dbCmd As MySqlCommand
        dbCmd = New MySqlCommand


        Dim reader As IDataReader

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim nombre As String
        Dim ano As String
        nombre = ""
        ano = ""

        dbCmd.Connection = dbCon


        dbCmd.CommandText = "SELECT * FROM `listado_Calendarios` WHERE `codigo_Calendario`=@id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        dbCmd.CommandType = CommandType.Text
        reader = dbCmd.ExecuteReader()

        While reader.Read()

            nombre = reader("nombre_Calendario")
            ano = reader("ANO")

        End While
        dbCon.Close()

        If nombre = "" Then
            MsgBox("Codigo de Calendario desconocido")
            insertar_notificacion("alta tipo codigo acceso temporal Usuario Kiosko - Codigo de Calendario Desconocido", "0")
            Kiosko_Comprar_Codigo_Acceso_Temporal.cod_Calendario_az1.Text = "0000"
            Kiosko_Comprar_Codigo_Acceso_Temporal.Calendario_az1.Text = "Seleccione Calendario"
            Kiosko_Comprar_Codigo_Acceso_Temporal.año_az1.Text = "0000"

            Exit Sub
        Else
            Kiosko_Comprar_Codigo_Acceso_Temporal.Calendario_az1.Text = nombre
            Kiosko_Comprar_Codigo_Acceso_Temporal.año_az1.Text = ano

        End If

    End Sub

#End Region

End Class
