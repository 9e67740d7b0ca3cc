' Turns a calendar name chosen on a user form into that calendar's four-digit code and its year,
' read from the `listado_calendarios` table through the shared MySQL connection dbCon. The methods
' ending Az5 through Az15 each write into their own numbered controls on listusu, and the Az2
' method writes into altausuario. Every method follows the same path: ignore an empty name, reopen
' dbCon, run a parameterized lookup, close the connection, then either fill the code and year
' boxes or reset the slot and record a notification. Apart from dbCon and the two target forms,
' the methods share no state.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System
Imports NITGEN.SDK.NBioBSP
Imports System.Net.Mail
Imports System.Management

Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills listusu's az5 slot from a calendar name. It queries by exact name, keeps the last
    ''' matching row, pads its code to four digits, and writes the code and year into
    ''' cod_Calendario_az5 and año_az5. If no row matches, it resets the slot and logs a
    ''' notification. The remaining methods repeat this body and differ only in which controls they
    ''' write.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az5(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        ' In VB a string compared with "" is also equal when it is Nothing, so the first test
        ' already covers a null name. An empty name returns without touching the database or the
        ' form.
        If nombre = "" Or nombre = Nothing Then
        Else


            ' The connection is closed before it is opened, so Open always starts from a closed
            ' connection, whatever state an earlier caller left dbCon in.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            ' The empty string is the not-found marker that is tested after the read loop. It must
            ' be reset here, before the query runs.
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            ' The name is bound as a parameter rather than concatenated into the SQL, so a name
            ' containing quotes still matches literally.
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            ' Each row overwrites both values. If several calendars share a name, the last row the
            ' server returns wins. If no row matches, c_calendario stays "" and a_no is never
            ' assigned.
            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            ' The connection is closed before any message box is shown, so it is not held open
            ' while the user reads the dialog.
            dbCon.Close()

            If c_calendario = "" Then
                ' The notification text says "Alta Usuario" in every method, including the ones
                ' that fill listusu.
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                ' On an unknown name the code and year boxes are set to "0000", and the name box
                ' is replaced by a prompt so the user picks again.
                listusu.cod_Calendario_az5.Text = "0000"
                listusu.año_az5.Text = "0000"
                listusu.Calendario_az5.Text = "Seleccione Calendario"
            Else
                ' Left-pads the code with zeros to four characters: "7" becomes "0007" and "123"
                ' becomes "0123". A code of four or more characters, such as "12345", is left
                ' unchanged.
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                ' On success only the code and year boxes change. Calendario_az5 keeps the name
                ' the user chose.
                listusu.cod_Calendario_az5.Text = c_calendario
                listusu.año_az5.Text = a_no

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same lookup as the az5 method, writing to listusu's az6 controls. A change to the query, the
    ''' padding or the not-found handling has to be made in each sibling separately.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az6(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        If nombre = "" Or nombre = Nothing Then
        Else


            ' As in every sibling, the reopen here resets dbCon for any other code that shares it.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            dbCon.Close()

            ' c_calendario still being "" means the loop read no row, so this branch covers zero
            ' matches.
            If c_calendario = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                listusu.cod_Calendario_az6.Text = "0000"
                listusu.año_az6.Text = "0000"
                listusu.Calendario_az6.Text = "Seleccione Calendario"
            Else
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                listusu.cod_Calendario_az6.Text = c_calendario
                listusu.año_az6.Text = a_no

            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills listusu's az7 code and year from the named calendar, with the same fallback to "0000"
    ''' when the name is not found.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az7(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        If nombre = "" Or nombre = Nothing Then
        Else


            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            ' Columns are read by name, so these lookups depend on codigo_calendario and aNo
            ' existing in listado_calendarios. The query's SELECT * returns all other columns as
            ' well.
            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            dbCon.Close()

            If c_calendario = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                listusu.cod_Calendario_az7.Text = "0000"
                listusu.año_az7.Text = "0000"
                listusu.Calendario_az7.Text = "Seleccione Calendario"
            Else
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                listusu.cod_Calendario_az7.Text = c_calendario
                ' The year is written exactly as stored, with no padding. Only the code is
                ' normalized to four digits.
                listusu.año_az7.Text = a_no

            End If

        End If

    End Sub

    ''' <summary>
    ''' az8 variant writing to listusu. The input, database and error behaviour are identical to the
    ''' az5 method.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az8(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        If nombre = "" Or nombre = Nothing Then
        Else


            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            dbCon.Close()

            If c_calendario = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                listusu.cod_Calendario_az8.Text = "0000"
                listusu.año_az8.Text = "0000"
                ' The prompt text replaces whatever name had been entered, so the rejected name is
                ' not left visible in the az8 slot.
                listusu.Calendario_az8.Text = "Seleccione Calendario"
            Else
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                listusu.cod_Calendario_az8.Text = c_calendario
                listusu.año_az8.Text = a_no

            End If

        End If

    End Sub

    ''' <summary>
    ''' az9 variant writing to listusu's cod_Calendario_az9, año_az9 and, on failure,
    ''' Calendario_az9.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az9(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        If nombre = "" Or nombre = Nothing Then
        Else


            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            dbCon.Close()

            If c_calendario = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                listusu.cod_Calendario_az9.Text = "0000"
                listusu.año_az9.Text = "0000"
                listusu.Calendario_az9.Text = "Seleccione Calendario"
            Else
                ' Example: a stored code "42" passes through the loop twice, giving "042" and then
                ' "0042", which is written to cod_Calendario_az9.
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                listusu.cod_Calendario_az9.Text = c_calendario
                listusu.año_az9.Text = a_no

            End If

        End If

    End Sub

    ''' <summary>
    ''' az10 variant writing to listusu. The empty-name guard returns silently, so a cleared name
    ''' does not reset the az10 boxes.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az10(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        ' An empty name skips both branches, so existing code and year values stay in place.
        If nombre = "" Or nombre = Nothing Then
        Else


            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            dbCon.Close()

            If c_calendario = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                listusu.cod_Calendario_az10.Text = "0000"
                listusu.año_az10.Text = "0000"
                listusu.Calendario_az10.Text = "Seleccione Calendario"
            Else
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                listusu.cod_Calendario_az10.Text = c_calendario
                listusu.año_az10.Text = a_no

            End If

        End If

    End Sub

    ''' <summary>
    ''' az11 variant writing to listusu. It issues one query per call, opening and closing dbCon
    ''' around it.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az11(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        If nombre = "" Or nombre = Nothing Then
        Else


            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            ' After the close, the values read earlier are held in local strings, so the UI
            ' updates below do not need the connection.
            dbCon.Close()

            If c_calendario = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                listusu.cod_Calendario_az11.Text = "0000"
                listusu.año_az11.Text = "0000"
                listusu.Calendario_az11.Text = "Seleccione Calendario"
            Else
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                listusu.cod_Calendario_az11.Text = c_calendario
                listusu.año_az11.Text = a_no

            End If

        End If

    End Sub

    ''' <summary>
    ''' az12 variant writing to listusu's az12 controls.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az12(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        If nombre = "" Or nombre = Nothing Then
        Else


            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            ' With several rows sharing a name, the code and year both come from the same last
            ' row, so the pair written to az12 stays consistent.
            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            dbCon.Close()

            If c_calendario = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                listusu.cod_Calendario_az12.Text = "0000"
                listusu.año_az12.Text = "0000"
                listusu.Calendario_az12.Text = "Seleccione Calendario"
            Else
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                listusu.cod_Calendario_az12.Text = c_calendario
                listusu.año_az12.Text = a_no

            End If

        End If

    End Sub

    ''' <summary>
    ''' az13 variant writing to listusu's az13 controls.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az13(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        If nombre = "" Or nombre = Nothing Then
        Else


            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            dbCon.Close()

            If c_calendario = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                listusu.cod_Calendario_az13.Text = "0000"
                listusu.año_az13.Text = "0000"
                listusu.Calendario_az13.Text = "Seleccione Calendario"
            Else
                ' The padding only adds characters and never trims, so an over-length code reaches
                ' cod_Calendario_az13 in full.
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                listusu.cod_Calendario_az13.Text = c_calendario
                listusu.año_az13.Text = a_no

            End If

        End If

    End Sub

    ''' <summary>
    ''' az14 variant writing to listusu's az14 controls.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az14(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        If nombre = "" Or nombre = Nothing Then
        Else


            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            dbCon.Close()

            If c_calendario = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                listusu.cod_Calendario_az14.Text = "0000"
                ' The prompt in the name box signals that no valid calendar is assigned to az14,
                ' while both numeric boxes read "0000".
                listusu.año_az14.Text = "0000"
                listusu.Calendario_az14.Text = "Seleccione Calendario"
            Else
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                listusu.cod_Calendario_az14.Text = c_calendario
                listusu.año_az14.Text = a_no

            End If

        End If

    End Sub

    ''' <summary>
    ''' az15 variant and the last of the listusu slots. It behaves like the others.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_mod_usuario_Az15(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        If nombre = "" Or nombre = Nothing Then
        Else


            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            dbCon.Close()

            If c_calendario = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                listusu.cod_Calendario_az15.Text = "0000"
                listusu.año_az15.Text = "0000"
                listusu.Calendario_az15.Text = "Seleccione Calendario"
            Else
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                ' The four-character code goes to cod_Calendario_az15, and the raw aNo value goes
                ' to año_az15 on the next line.
                listusu.cod_Calendario_az15.Text = c_calendario
                listusu.año_az15.Text = a_no

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same lookup, but for the user-creation form: results go to altausuario's az2 controls
    ''' instead of listusu. The rules for empty input, last-row-wins, padding and the not-found
    ''' reset are unchanged.
    ''' </summary>
    Public Sub busqu_calendarios_calendario_nombre_alta_usuario_Az2(ByVal nombre As String)
        Dim c_calendario As String
        Dim a_no As String

        Dim sqlCmd As New MySqlCommand
        Dim SQLdr As IDataReader


        If nombre = "" Or nombre = Nothing Then
        Else


            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            c_calendario = ""

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = "SELECT * FROM `listado_calendarios` WHERE `nombre_Calendario`=@nombre;"
            sqlCmd.Parameters.AddWithValue("@nombre", nombre)
            sqlCmd.CommandType = CommandType.Text
            SQLdr = sqlCmd.ExecuteReader

            While SQLdr.Read
                c_calendario = SQLdr("codigo_calendario")
                a_no = SQLdr("aNo")
            End While

            dbCon.Close()

            ' An unknown name shows the same message and logs the same notification as the listusu
            ' variants.
            If c_calendario = "" Then
                MsgBox("Codigo de Calendario desconocido")
                insertar_notificacion("Alta Usuario - Codigo de Calendario Desconocido", "0")
                ' The reset values match the other methods: code and year "0000", plus the
                ' selection prompt in the name box.
                altausuario.cod_Calendario_az2.Text = "0000"
                altausuario.año_az2.Text = "0000"
                altausuario.Calendario_az2.Text = "Seleccione Calendario"
            Else
                While Len(c_calendario) < 4
                    c_calendario = ("0" & c_calendario)
                End While

                ' On a match only altausuario's code and year boxes are written. Calendario_az2
                ' keeps the chosen name.
                altausuario.cod_Calendario_az2.Text = c_calendario
                altausuario.año_az2.Text = a_no

            End If

        End If

    End Sub

End Class
