' Fills the schedule combo boxes on several forms from the horarios table of a MySQL database, and
' proposes the next user code on the user-creation form. Every routine uses the shared class-level
' connection dbCon in the same way: close it if an instance exists, open it, read through a new
' MySqlCommand, and close it again. None of them relies on a connection left open by a caller.
' Each list is rebuilt from scratch: it is cleared, given a placeholder at index 0 that becomes
' the selection, and then gets one "id (alias)" item per row. Query failures are sent to
' insertar_notificacion instead of being raised.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Web
Imports System.Management
Imports System.DirectoryServices
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region "consultas listar "

    ''' <summary>
    ''' Gives the main schedule box and the fifteen hz boxes on both altausuario and listusu one
    ''' identical list. Because every box is filled from the same reader pass, item index n (n ≥ 1)
    ''' points to the n-th returned horarios row in all 32 boxes at once.
    ''' </summary>
    Sub llenarnumhorariosalta() ' en alta usuario 
        altausuario.horarioALTA.Items.Clear()

        listusu.horario.Items.Clear()
        altausuario.hz1.Items.Clear()
        altausuario.hz2.Items.Clear()
        altausuario.hz3.Items.Clear()
        altausuario.hz4.Items.Clear()
        altausuario.hz5.Items.Clear()
        altausuario.hz6.Items.Clear()
        altausuario.hz7.Items.Clear()
        altausuario.hz8.Items.Clear()
        altausuario.hz9.Items.Clear()
        altausuario.hz10.Items.Clear()
        altausuario.hz11.Items.Clear()
        altausuario.hz12.Items.Clear()
        altausuario.hz13.Items.Clear()
        altausuario.hz14.Items.Clear()
        altausuario.hz15.Items.Clear()

        listusu.horario.Items.Clear()
        listusu.hz1.Items.Clear()
        listusu.hz2.Items.Clear()
        listusu.hz3.Items.Clear()
        listusu.hz4.Items.Clear()
        listusu.hz5.Items.Clear()
        listusu.hz6.Items.Clear()
        listusu.hz7.Items.Clear()
        listusu.hz8.Items.Clear()
        listusu.hz9.Items.Clear()
        listusu.hz10.Items.Clear()
        listusu.hz11.Items.Clear()
        listusu.hz12.Items.Clear()
        listusu.hz13.Items.Clear()
        listusu.hz14.Items.Clear()
        listusu.hz15.Items.Clear()


        ' The placeholder is added before any row, so it always takes index 0. The SelectedIndex =
        ' 0 assignments below depend on it, because setting index 0 on an empty ComboBox raises
        ' ArgumentOutOfRangeException.
        altausuario.horarioALTA.Items.Add("Escoja Horario")
        altausuario.hz1.Items.Add("Escoja Horarios")
        altausuario.hz2.Items.Add("Escoja Horarios")
        altausuario.hz3.Items.Add("Escoja Horarios")
        altausuario.hz4.Items.Add("Escoja Horarios")
        altausuario.hz5.Items.Add("Escoja Horarios")
        altausuario.hz6.Items.Add("Escoja Horarios")
        altausuario.hz7.Items.Add("Escoja Horarios")
        altausuario.hz8.Items.Add("Escoja Horarios")
        altausuario.hz9.Items.Add("Escoja Horarios")
        altausuario.hz10.Items.Add("Escoja Horarios")
        altausuario.hz11.Items.Add("Escoja Horarios")
        altausuario.hz12.Items.Add("Escoja Horarios")
        altausuario.hz13.Items.Add("Escoja Horarios")
        altausuario.hz14.Items.Add("Escoja Horarios")
        altausuario.hz15.Items.Add("Escoja Horarios")

        listusu.horario.Items.Add("Escoja Horario")
        listusu.hz1.Items.Add("Escoja Horarios")
        listusu.hz2.Items.Add("Escoja Horarios")
        listusu.hz3.Items.Add("Escoja Horarios")
        listusu.hz4.Items.Add("Escoja Horarios")
        listusu.hz5.Items.Add("Escoja Horarios")
        listusu.hz6.Items.Add("Escoja Horarios")
        listusu.hz7.Items.Add("Escoja Horarios")
        listusu.hz8.Items.Add("Escoja Horarios")
        listusu.hz9.Items.Add("Escoja Horarios")
        listusu.hz10.Items.Add("Escoja Horarios")
        listusu.hz11.Items.Add("Escoja Horarios")
        listusu.hz12.Items.Add("Escoja Horarios")
        listusu.hz13.Items.Add("Escoja Horarios")
        listusu.hz14.Items.Add("Escoja Horarios")
        listusu.hz15.Items.Add("Escoja Horarios")
        altausuario.horarioALTA.SelectedIndex = 0

        altausuario.hz1.SelectedIndex = 0
        altausuario.hz2.SelectedIndex = 0
        altausuario.hz3.SelectedIndex = 0
        altausuario.hz4.SelectedIndex = 0
        altausuario.hz5.SelectedIndex = 0
        altausuario.hz6.SelectedIndex = 0
        altausuario.hz7.SelectedIndex = 0
        altausuario.hz8.SelectedIndex = 0
        altausuario.hz9.SelectedIndex = 0
        altausuario.hz10.SelectedIndex = 0
        altausuario.hz11.SelectedIndex = 0
        altausuario.hz12.SelectedIndex = 0
        altausuario.hz13.SelectedIndex = 0
        altausuario.hz14.SelectedIndex = 0
        altausuario.hz15.SelectedIndex = 0

        listusu.hz1.SelectedIndex = 0
        listusu.hz2.SelectedIndex = 0
        listusu.hz3.SelectedIndex = 0
        listusu.hz4.SelectedIndex = 0
        listusu.hz5.SelectedIndex = 0
        listusu.hz6.SelectedIndex = 0
        listusu.hz7.SelectedIndex = 0
        listusu.hz8.SelectedIndex = 0
        listusu.hz9.SelectedIndex = 0
        listusu.hz10.SelectedIndex = 0
        listusu.hz11.SelectedIndex = 0
        listusu.hz12.SelectedIndex = 0
        listusu.hz13.SelectedIndex = 0
        listusu.hz14.SelectedIndex = 0
        listusu.hz15.SelectedIndex = 0
        listusu.horario.SelectedIndex = 0
        ' Closing first lets Open succeed whether or not an earlier routine left dbCon open.
        ' Opening a connection that is already open would throw.
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()

        Dim dbCmd As MySqlCommand = New MySqlCommand()
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT * FROM horarios"
        dbCmd.CommandType = CommandType.Text

        Dim sdr As IDataReader
        Try
            ' If the query fails, the error text is recorded with the "0" argument, the connection
            ' is closed and the routine returns. Every box then holds only its selected
            ' placeholder.
            sdr = dbCmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            dbCon.Close()
            Exit Sub
        End Try
        ' The Finally block closes the reader and the connection even when a row fails part-way.
        ' For example, CStr on a DBNull id or alias raises InvalidCastException, and the boxes
        ' keep the rows added before it.
        Try
        While sdr.Read()

            ' The display text puts the id first. A row with id 3 and alias "Tarde" becomes "3
            ' (Tarde)", so the id is the text before the first " (".
            altausuario.horarioALTA.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz1.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz2.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz3.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz4.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz5.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz6.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz7.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz8.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz9.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz10.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz11.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz12.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz13.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz14.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            altausuario.hz15.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")

            listusu.hz1.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz2.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz3.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz4.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz5.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz6.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz7.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz8.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz9.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz10.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz11.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz12.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz13.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz14.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.hz15.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")
            listusu.horario.Items.Add(CStr(sdr("id")) & " (" & CStr(sdr("alias")) & ")")

        End While
        Finally
            sdr.Close()
            sdr = Nothing
            dbCon.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the two hz1 boxes of tipos_de_cursos with the same placeholder-plus-rows list, using
    ''' the same open/query/close sequence as the routine above. The With block lets the leading-dot
    ''' members refer to that form.
    ''' </summary>
    Sub llenarnumhorarios_tipos_De_curso() ' saca los horarios al combo
        With tipos_de_cursos
            .hz1.Items.Clear()
            .hz1_mod.Items.Clear()

            .hz1.Items.Add("Escoja Horario")
            .hz1_mod.Items.Add("Escoja Horario")

            .hz1.SelectedIndex = 0
            .hz1_mod.SelectedIndex = 0

            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()

            Dim dbCmd As MySqlCommand = New MySqlCommand()
            dbCmd.Connection = dbCon
            dbCmd.CommandText = "SELECT * FROM horarios"
            dbCmd.CommandType = CommandType.Text

            Dim sdr As IDataReader
            Try
                ' On failure, both boxes are left with only their selected placeholder, and the
                ' error goes to insertar_notificacion.
                sdr = dbCmd.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()
                Exit Sub
            End Try
            ' Both boxes get the item from the same row in one pass, so hz1 and hz1_mod keep
            ' matching indexes.
            While sdr.Read()
                ' The item is built with & directly on the field values instead of CStr, but it
                ' has the same "id (alias)" shape as in the routine above.
                .hz1.Items.Add(sdr("id") & " (" & sdr("alias") & ")")
                .hz1_mod.Items.Add(sdr("id") & " (" & sdr("alias") & ")")
            End While
            sdr = Nothing
            dbCon.Close()
        End With

    End Sub

    ''' <summary>
    ''' Same placeholder-plus-rows fill as above, for the single hz1 box on
    ''' Alta_tipo_de_codigo_de_Acceso_temporal.
    ''' </summary>
    Sub llenarnumhorarios_tipos_codigos_accesp_temporal() ' saca los horarios al combo
        With Alta_tipo_de_codigo_de_Acceso_temporal
            .hz1.Items.Clear()

            .hz1.Items.Add("Escoja Horario")
            .hz1.SelectedIndex = 0
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()

            Dim dbCmd As MySqlCommand = New MySqlCommand()
            dbCmd.Connection = dbCon
            dbCmd.CommandText = "SELECT * FROM horarios"
            dbCmd.CommandType = CommandType.Text

            Dim sdr As IDataReader
            Try
                ' A failed query leaves hz1 with only the placeholder selected and returns after
                ' closing the connection.
                sdr = dbCmd.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()
                Exit Sub
            End Try
            While sdr.Read()
                .hz1.Items.Add(sdr("id") & " (" & sdr("alias") & ")")

            End While
            sdr = Nothing
            dbCon.Close()
        End With

    End Sub
    ''' <summary>
    ''' Same fill again, for the hz1 box on Modificar_tipo_de_codigo_de_Acceso_temporal. Its item
    ''' texts match those of the creation form, as long as the horarios table has not changed
    ''' between calls.
    ''' </summary>
    Sub llenarnumhorarios_tipos_mod_codigos_accesp_temporal() ' saca los horarios al combo
        With Modificar_tipo_de_codigo_de_Acceso_temporal
            .hz1.Items.Clear()

            .hz1.Items.Add("Escoja Horario")
            .hz1.SelectedIndex = 0
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()

            Dim dbCmd As MySqlCommand = New MySqlCommand()
            dbCmd.Connection = dbCon
            dbCmd.CommandText = "SELECT * FROM horarios"
            dbCmd.CommandType = CommandType.Text

            Dim sdr As IDataReader
            Try
                ' On failure, the notification is recorded and the routine returns with just the
                ' placeholder in hz1.
                sdr = dbCmd.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()
                Exit Sub
            End Try
            While sdr.Read()
                .hz1.Items.Add(sdr("id") & " (" & sdr("alias") & ")")

            End While
            sdr = Nothing
            dbCon.Close()
        End With

    End Sub

#End Region

    ''' <summary>
    ''' Works out the next user code by reading every row of usuarios on the client and keeping the
    ''' largest id. It writes that value plus one into altausuario.codalta. It does nothing else
    ''' with the database.
    ''' </summary>
    Sub ultid() ' consulta ultimo id
        Dim ultimoid As Integer
        Dim sdr As IDataReader
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim dbCmd As MySqlCommand = New MySqlCommand()
        dbCmd.Connection = dbCon
        ' No CommandType is set here, and the text is still run as plain SQL, which is the
        ' command's default.
        dbCmd.CommandText = "SELECT * FROM usuarios "

        Try
            ' If the query fails, the routine returns before touching codalta, so the field keeps
            ' whatever it showed before.
            sdr = dbCmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            dbCon.Close()
            Exit Sub
        End Try
        ' ultimoid ends as the highest id read, whatever order the server returns the rows in. Val
        ' turns a non-numeric id into 0.
        While sdr.Read()
            If Val(sdr("id")) > ultimoid Then ultimoid = Val(sdr("id"))
        End While
        ' The reader is closed before the connection, and both are done before the form fields are
        ' written, so the connection is free again when the UI updates.
        sdr.Close()
        sdr = Nothing
        dbCon.Close()
        ' With an empty usuarios table, ultimoid stays 0 and the proposal is 1. A highest id of 41
        ' gives "42".
        altausuario.codalta.Text = ultimoid + 1

        ' When the auto_tarj_id setting is "1", the card number is copied from the proposed code
        ' and left-padded with zeros to six characters. For example, "42" becomes "000042". A code
        ' already six or more digits long is copied unchanged, because the loop only adds zeros
        ' while the length is below 6.
        If My.Settings.auto_tarj_id = "1" Then
            altausuario.Ntarjeta.Text = altausuario.codalta.Text
            ' Each pass prepends one "0", so a one-digit code such as "7" needs five passes to
            ' reach "000007".
            While Len(altausuario.Ntarjeta.Text) < 6
                altausuario.Ntarjeta.Text = "0" & altausuario.Ntarjeta.Text
            End While
        End If
    End Sub

End Class
