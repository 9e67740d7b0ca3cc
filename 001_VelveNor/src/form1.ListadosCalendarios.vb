' Fills calendar drop-downs on several forms from the listado_calendarios table, and resolves a
' calendar name to its code and year for the user-registration form. Every method uses the shared
' dbCon connection in the same order: close it, open it, run one SELECT, read all rows, close it,
' then set the selection. Each list fill first clears its combo boxes and adds the "Seleccione
' Calendario" placeholder, so index 0 is the placeholder and the calendar names follow in the
' order the reader returns them. Most lists keep only calendars whose ano equals the current or
' next year, taken from the local clock at call time.
Imports MySql.Data.MySqlClient
Partial Public Class form1
    Inherits Form

    'Mostrar año cuando se acceda al calendario 

  
    Public Sub busqu_calendarios_calendario_nombre_alta_usuario_Az15(ByVal nombre As String)
        ' Looks up a calendar by exact name and copies its code, zero-padded to four characters,
        ' and its year into the cod_Calendario_az15 and año_az15 boxes of altausuario. An unknown
        ' name resets those boxes and Calendario_az15 to placeholder values instead.
        Dim ano As String = Nothing
        Dim cod As String
        Dim dbCmd5 As New MySqlCommand
        Dim reader42 As IDataReader

        ' An empty or Nothing name leaves the form untouched and skips the database. In VB,
        ' comparing a String with = treats Nothing as an empty string, so either test matches both
        ' cases.
        If nombre = "" Or nombre = Nothing Then
        Else

            ' The shared connection is closed before opening so that Open starts from a closed
            ' state, whatever the previous caller left. The same guard opens every method below.
            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If
            dbCon.Open()

            ' cod starts empty and stays empty when no row matches; the check after the loop uses
            ' this to detect an unknown calendar.
            cod = ""

            dbCmd5.Connection = dbCon
            dbCmd5.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            ' The name is bound as a parameter, so quotes or other characters in it reach the
            ' server as data rather than as part of the SQL text.
            dbCmd5.Parameters.AddWithValue("@nombre", nombre)
            dbCmd5.CommandType = CommandType.Text
            ' The reader is consumed fully and the connection is closed before any form box is
            ' written.
            reader42 = dbCmd5.ExecuteReader()

            ' If several rows share the name, each pass overwrites cod and ano, so the last row
            ' read wins.
            While reader42.Read

                cod = CStr(reader42.Item("codigo_calendario"))
                ano = CStr(reader42.Item("aNo"))

            End While
            dbCon.Close()
            ' The failure path shows a message, records a notification with the text and "0"
            ' arguments shown, and writes "0000" into both boxes. The Calendario_az15 text is set
            ' to the same placeholder string that llenar_listado_calendarios_alta puts first in
            ' that combo.
            If cod = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                altausuario.cod_Calendario_az15.Text = "0000"
                altausuario.año_az15.Text = "0000"
                altausuario.Calendario_az15.Text = "Seleccione Calendario"
            Else
                ' Left-pads the code with zeros to at least four characters. For example, "7"
                ' becomes "0007", "123" becomes "0123", and "12345" is left as it is.
                While Len(cod) < 4
                    cod = "0" + cod
                End While
                altausuario.cod_Calendario_az15.Text = cod
                ' The year is copied as read, with no padding.
                altausuario.año_az15.Text = ano
            End If

        End If
    End Sub
#Region "Alta de Calendarios"

    ''' <summary>
    ''' Fills the calendario combo of Calendario_Laboral. The state of CheckBox1 at call time
    ''' decides between the year-filtered list and every calendar in the table.
    ''' </summary>
    Public Sub llenar_listado_calendarios()
        Dim reader As IDataReader

        With Calendario_Laboral
            .calendario.Items.Clear()
            .calendario.Items.Add("Seleccione Calendario")

            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim dbCmd5 As New MySqlCommand
            dbCmd5.Connection = dbCon
            If Calendario_Laboral.CheckBox1.Checked = True Then
                ' With the box checked, the query keeps only the current and next year, compared
                ' as text. In 2024, for example, it matches ano '2024' or '2025'.
                dbCmd5.CommandText = "SELECT * FROM listado_Calendarios where (ano = '" + Now.Year.ToString + "') or (ano ='" + CStr(Now.Year + 1) + "')"
            Else
                dbCmd5.CommandText = "SELECT * FROM listado_Calendarios"

            End If
            dbCmd5.CommandType = CommandType.Text
            dbCmd5.Connection = dbCon
            reader = dbCmd5.ExecuteReader()
            While reader.Read

                ' reader.Item returns the column value as an Object, and the combo shows its
                ' ToString text.
                .calendario.Items.Add(reader.Item("nombre_Calendario"))

            End While
            dbCon.Close()
            ' Index 0 is the placeholder added right after Clear, so this selection is valid even
            ' when the query returns no rows.
            .calendario.SelectedIndex = 0


        End With
    End Sub


#End Region

#Region "Migración de Calendario"

    ''' <summary>
    ''' Fills both combos of migracion_calendario with the same unfiltered list of every calendar
    ''' name. Each row is added to both, so the two offer identical items in the same order.
    ''' </summary>
    Public Sub llenar_listado_calendarios_migrar()
        Dim reader As IDataReader

        With migracion_calendario
            .calendario.Items.Clear()
            .calendario2.Items.Clear()
            .calendario.Items.Add("Seleccione Calendario")
            .calendario2.Items.Add("Seleccione Calendario")
            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim dbCmd5 As New MySqlCommand
            dbCmd5.Connection = dbCon
            dbCmd5.CommandText = "SELECT * FROM listado_Calendarios"
            dbCmd5.CommandType = CommandType.Text
            dbCmd5.Connection = dbCon
            reader = dbCmd5.ExecuteReader()
            While reader.Read

                .calendario.Items.Add(reader.Item("nombre_Calendario"))
                .calendario2.Items.Add(reader.Item("nombre_Calendario"))
            End While
            dbCon.Close()
            ' Both combos are reset to the placeholder rather than to a real calendar, so a choice
            ' has to be made in each.
            .calendario.SelectedIndex = 0
            .calendario2.SelectedIndex = 0

        End With
    End Sub

#End Region
    ''' <summary>
    ''' Fills sixteen combos on altausuario: calendario plus Calendario_az1 to Calendario_az15. Each
    ''' gets its own placeholder and then every calendar name for the current and next year. Every
    ''' row read is added to all sixteen, so they hold the same items in the same order.
    ''' </summary>
    Public Sub llenar_listado_calendarios_alta()
        Dim reader As IDataReader

        With altausuario
            .calendario.Items.Clear()
            .Calendario_az1.Items.Clear()
            .Calendario_az2.Items.Clear()
            .Calendario_az3.Items.Clear()
            .Calendario_az4.Items.Clear()
            .Calendario_az5.Items.Clear()
            .Calendario_az6.Items.Clear()
            .Calendario_az7.Items.Clear()
            .Calendario_az8.Items.Clear()
            .Calendario_az9.Items.Clear()
            .Calendario_az10.Items.Clear()
            .Calendario_az11.Items.Clear()
            .Calendario_az12.Items.Clear()
            .Calendario_az13.Items.Clear()
            .Calendario_az14.Items.Clear()
            .Calendario_az15.Items.Clear()
            .calendario.Items.Add("Seleccione Calendario")
            .Calendario_az1.Items.Add("Seleccione Calendario")
            .Calendario_az2.Items.Add("Seleccione Calendario")
            .Calendario_az3.Items.Add("Seleccione Calendario")
            .Calendario_az4.Items.Add("Seleccione Calendario")
            .Calendario_az5.Items.Add("Seleccione Calendario")
            .Calendario_az6.Items.Add("Seleccione Calendario")
            .Calendario_az7.Items.Add("Seleccione Calendario")
            .Calendario_az8.Items.Add("Seleccione Calendario")
            .Calendario_az9.Items.Add("Seleccione Calendario")
            .Calendario_az10.Items.Add("Seleccione Calendario")
            .Calendario_az11.Items.Add("Seleccione Calendario")
            .Calendario_az12.Items.Add("Seleccione Calendario")
            .Calendario_az13.Items.Add("Seleccione Calendario")
            .Calendario_az14.Items.Add("Seleccione Calendario")
            .Calendario_az15.Items.Add("Seleccione Calendario")

            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim dbCmd5 As New MySqlCommand
            dbCmd5.Connection = dbCon
            ' The year bounds come from Now each time the method runs, so the offered calendars
            ' move forward when the year changes, with no other edit.
            dbCmd5.CommandText = "SELECT * FROM listado_Calendarios where (ano = '" + Now.Year.ToString + "') or (ano ='" + CStr(Now.Year + 1) + "')"
            dbCmd5.CommandType = CommandType.Text
            dbCmd5.Connection = dbCon
            reader = dbCmd5.ExecuteReader()
            While reader.Read

                .calendario.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az1.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az2.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az3.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az4.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az5.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az6.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az7.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az8.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az9.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az10.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az11.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az12.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az13.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az14.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az15.Items.Add(reader.Item("nombre_Calendario"))
            End While
            ' The connection is closed once every row has been read, before the selections are
            ' set.
            dbCon.Close()
            ' Preselects the first calendar returned rather than the placeholder. With no calendar
            ' for this year or next, only the placeholder is present and it is selected instead.
            .calendario.SelectedIndex = If(.calendario.Items.Count > 1, 1, 0)
            ' Unlike calendario, the fifteen az combos start on the placeholder.
            .Calendario_az1.SelectedIndex = 0
            .Calendario_az2.SelectedIndex = 0
            .Calendario_az3.SelectedIndex = 0
            .Calendario_az4.SelectedIndex = 0
            .Calendario_az5.SelectedIndex = 0
            .Calendario_az6.SelectedIndex = 0
            .Calendario_az7.SelectedIndex = 0
            .Calendario_az8.SelectedIndex = 0
            .Calendario_az9.SelectedIndex = 0
            .Calendario_az10.SelectedIndex = 0
            .Calendario_az11.SelectedIndex = 0
            .Calendario_az12.SelectedIndex = 0
            .Calendario_az13.SelectedIndex = 0
            .Calendario_az14.SelectedIndex = 0
            .Calendario_az15.SelectedIndex = 0
        End With
    End Sub
    ''' <summary>
    ''' Same filling as llenar_listado_calendarios_alta, but for listusu, with the same
    ''' preselection.
    ''' </summary>
    Public Sub llenar_listado_calendarios_list()
        Dim reader As IDataReader

        With listusu
            .calendario.Items.Clear()
            .Calendario_az1.Items.Clear()
            .Calendario_az2.Items.Clear()
            .Calendario_az3.Items.Clear()
            .Calendario_az4.Items.Clear()
            .Calendario_az5.Items.Clear()
            .Calendario_az6.Items.Clear()
            .Calendario_az7.Items.Clear()
            .Calendario_az8.Items.Clear()
            .Calendario_az9.Items.Clear()
            .Calendario_az10.Items.Clear()
            .Calendario_az11.Items.Clear()
            .Calendario_az12.Items.Clear()
            .Calendario_az13.Items.Clear()
            .Calendario_az14.Items.Clear()
            .Calendario_az15.Items.Clear()
            .calendario.Items.Add("Seleccione Calendario")
            .Calendario_az1.Items.Add("Seleccione Calendario")
            .Calendario_az2.Items.Add("Seleccione Calendario")
            .Calendario_az3.Items.Add("Seleccione Calendario")
            .Calendario_az4.Items.Add("Seleccione Calendario")
            .Calendario_az5.Items.Add("Seleccione Calendario")
            .Calendario_az6.Items.Add("Seleccione Calendario")
            .Calendario_az7.Items.Add("Seleccione Calendario")
            .Calendario_az8.Items.Add("Seleccione Calendario")
            .Calendario_az9.Items.Add("Seleccione Calendario")
            .Calendario_az10.Items.Add("Seleccione Calendario")
            .Calendario_az11.Items.Add("Seleccione Calendario")
            .Calendario_az12.Items.Add("Seleccione Calendario")
            .Calendario_az13.Items.Add("Seleccione Calendario")
            .Calendario_az14.Items.Add("Seleccione Calendario")
            .Calendario_az15.Items.Add("Seleccione Calendario")


            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim dbCmd5 As New MySqlCommand
            dbCmd5.Connection = dbCon
            ' This uses the same current-and-next-year filter as the altausuario fill, so both
            ' forms show the same set of calendars when called in the same year.
            dbCmd5.CommandText = "SELECT * FROM listado_Calendarios  where (ano = '" + Now.Year.ToString + "') or (ano ='" + CStr(Now.Year + 1) + "')"

            dbCmd5.CommandType = CommandType.Text
            dbCmd5.Connection = dbCon
            reader = dbCmd5.ExecuteReader()
            While reader.Read

                .calendario.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az1.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az2.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az3.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az4.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az5.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az6.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az7.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az8.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az9.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az10.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az11.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az12.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az13.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az14.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az15.Items.Add(reader.Item("nombre_Calendario"))
            End While
            dbCon.Close()
            ' Index 1 is the first calendar from the query; an empty result selects the placeholder.
            .calendario.SelectedIndex = If(.calendario.Items.Count > 1, 1, 0)
            ' As on altausuario, the az combos start on the placeholder.
            .Calendario_az1.SelectedIndex = 0
            .Calendario_az2.SelectedIndex = 0
            .Calendario_az3.SelectedIndex = 0
            .Calendario_az4.SelectedIndex = 0
            .Calendario_az5.SelectedIndex = 0
            .Calendario_az6.SelectedIndex = 0
            .Calendario_az7.SelectedIndex = 0
            .Calendario_az8.SelectedIndex = 0
            .Calendario_az9.SelectedIndex = 0
            .Calendario_az10.SelectedIndex = 0
            .Calendario_az11.SelectedIndex = 0
            .Calendario_az12.SelectedIndex = 0
            .Calendario_az13.SelectedIndex = 0
            .Calendario_az14.SelectedIndex = 0
            .Calendario_az15.SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Fills the two combos of tipos_de_cursos, Calendario_az1 and Calendario_az1_mod, with the
    ''' same current-and-next-year list. Both are left on the placeholder.
    ''' </summary>
    Public Sub llenar_listado_calendarios_kiosko_list()
        Dim reader As IDataReader

        With tipos_de_cursos
            .Calendario_az1.Items.Clear()
            .Calendario_az1_mod.Items.Clear()
            .Calendario_az1.Items.Add("Seleccione Calendario")
            .Calendario_az1_mod.Items.Add("Seleccione Calendario")

            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim dbCmd5 As New MySqlCommand
            dbCmd5.Connection = dbCon
            dbCmd5.CommandText = "SELECT * FROM listado_Calendarios  where (ano = '" + Now.Year.ToString + "') or (ano ='" + CStr(Now.Year + 1) + "')"

            dbCmd5.CommandType = CommandType.Text
            dbCmd5.Connection = dbCon
            reader = dbCmd5.ExecuteReader()
            While reader.Read

                ' Each row goes into both combos, keeping their items aligned by index.
                .Calendario_az1.Items.Add(reader.Item("nombre_Calendario"))
                .Calendario_az1_mod.Items.Add(reader.Item("nombre_Calendario"))
            End While
            dbCon.Close()
            .Calendario_az1.SelectedIndex = 0
            .Calendario_az1_mod.SelectedIndex = 0
        End With
    End Sub
    ''' <summary>
    ''' Fills the single Calendario_az1 combo of Alta_tipo_de_codigo_de_Acceso_temporal with this
    ''' year's and next year's calendars, then leaves it on the placeholder.
    ''' </summary>
    Public Sub llenar_listado_calendarios_tipos_de_codigos()
        Dim reader As IDataReader

        With Alta_tipo_de_codigo_de_Acceso_temporal
            .Calendario_az1.Items.Clear()
            .Calendario_az1.Items.Add("Seleccione Calendario")

            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim dbCmd5 As New MySqlCommand
            dbCmd5.Connection = dbCon
            dbCmd5.CommandText = "SELECT * FROM listado_Calendarios  where (ano = '" + Now.Year.ToString + "') or (ano ='" + CStr(Now.Year + 1) + "')"

            dbCmd5.CommandType = CommandType.Text
            dbCmd5.Connection = dbCon
            reader = dbCmd5.ExecuteReader()
            While reader.Read
                .Calendario_az1.Items.Add(reader.Item("nombre_Calendario"))

            End While
            ' The connection is closed before the selection is set, as in the other fills.
            dbCon.Close()
            .Calendario_az1.SelectedIndex = 0

        End With
    End Sub
    ''' <summary>
    ''' Applies the same fill as the method above to the Calendario_az1 combo of
    ''' Modificar_tipo_de_codigo_de_Acceso_temporal, so that form offers the same calendars.
    ''' </summary>
    Public Sub llenar_listado_calendarios_mof_tipos_de_codigos()
        Dim reader As IDataReader

        With Modificar_tipo_de_codigo_de_Acceso_temporal
            .Calendario_az1.Items.Clear()
            .Calendario_az1.Items.Add("Seleccione Calendario")

            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim dbCmd5 As New MySqlCommand
            dbCmd5.Connection = dbCon
            dbCmd5.CommandText = "SELECT * FROM listado_Calendarios  where (ano = '" + Now.Year.ToString + "') or (ano ='" + CStr(Now.Year + 1) + "')"

            dbCmd5.CommandType = CommandType.Text
            dbCmd5.Connection = dbCon
            reader = dbCmd5.ExecuteReader()
            While reader.Read
                .Calendario_az1.Items.Add(reader.Item("nombre_Calendario"))

            End While
            dbCon.Close()
            ' With the placeholder at index 0, selecting it is valid even if no calendar exists
            ' for this year or next.
            .Calendario_az1.SelectedIndex = 0

        End With
    End Sub

End Class
