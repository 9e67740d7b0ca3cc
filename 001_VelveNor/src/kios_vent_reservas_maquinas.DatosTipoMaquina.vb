' Keeps a clock display current and fills per-slot machine-type details on the reservation form.
' On every tick, a timer writes the date and the time (rounded down to the minute) into two
' labels, then asks form1 to run its window-based reservation check. Each idtmN text box passes
' its new value and its own slot number to cargar_datos_tipo. That method looks the value up in
' Tipos_de_maquinas through the connection form1.dbCon3 and copies the description and reservation
' minutes into that slot's tmN/trN pair. The connection is shared with form1, so it is reset
' before each lookup and closed afterwards. The value "-" skips the lookup entirely.
Imports System.Data.OleDb
Imports System.IO.StringWriter
Imports System.Web.UI.HtmlTextWriter
Imports System.Web.UI.Page
Imports System.Web.HttpServerUtility
Imports System.Data
Imports System.Text.StringBuilder
Imports System.Web
Imports System.Math
Imports MySql.Data.MySqlClient
Partial Public Class kios_vent_reservas_maquinas
    Inherits System.Windows.Forms.Form

#Region "Comprobación de reservas MICROS según ventana"

    ''' <summary>
    ''' Runs on each Timer1 interval. Both labels are rewritten before the reservation check is
    ''' called, so the check always runs after the labels are refreshed within the same tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        fecha.Text = Format(Now.Date, "yyyy-MM-dd")
        ' TimeOfDay.ToString gives text such as "14:35:27.1234567". Mid(...,1,6) keeps "14:35:"
        ' and "00" is appended, giving "14:35:00". Seconds are therefore always shown as zero, and
        ' the label only changes once per minute.
        hora.Text = Mid(Now.TimeOfDay.ToString, 1, 6) & "00"
        form1.comprobar_reservas_maquinas_ventana()
    End Sub

#End Region

#Region "Cargar información tipo de maquina"

    ''' <summary>
    ''' id_tipo is the type ID to look up, and indice names the label pair to fill, as a string from
    ''' "1" to "28". If no row matches, the slot's labels keep their previous text. If several rows
    ''' match, the last one read wins. Any other indice reads the rows but writes nothing.
    ''' </summary>
    Sub cargar_datos_tipo(ByVal id_tipo As String, ByVal indice As String)
        ' Closing first means Open below never runs on a connection that an earlier caller left
        ' open. Closing an already closed connection has no effect.
        If Not form1.dbCon3 Is Nothing Then
            form1.dbCon3.Close()
        End If
        form1.dbCon3.Open()
        Dim dbCmd As New MySqlCommand()
        dbCmd.Connection = form1.dbCon3
        dbCmd.CommandText = "SELECT * FROM `Tipos_de_maquinas` WHERE `ID`=@id;"
        ' The ID is bound as the @id parameter rather than joined into the SQL text, so its
        ' content cannot change the query. It is passed as a string, exactly as it came from the
        ' text box.
        dbCmd.Parameters.AddWithValue("@id", id_tipo)
        dbCmd.CommandType = CommandType.Text
        Dim dbReader2 As IDataReader
        ' The reader is not closed on its own. Closing the connection at the end of the method
        ' ends it, and that must happen before the next call reopens dbCon3.
        dbReader2 = dbCmd.ExecuteReader()
        While dbReader2.Read()
            ' The comparison is against string literals. A slot value such as "01" would match no
            ' case and leave every label untouched.
            Select Case indice
                Case "1"
                    ' Column values are converted implicitly when assigned to Text. tmN receives
                    ' the type's description.
                    tm1.Text = dbReader2("descripcion")
                    ' trN receives the reservation length in minutes, as stored in the row.
                    tr1.Text = dbReader2("minutos_duracion_reserva")
                Case "2"
                    tm2.Text = dbReader2("descripcion")
                    tr2.Text = dbReader2("minutos_duracion_reserva")
                Case "3"
                    tm3.Text = dbReader2("descripcion")
                    tr3.Text = dbReader2("minutos_duracion_reserva")
                Case "4"
                    tm4.Text = dbReader2("descripcion")
                    tr4.Text = dbReader2("minutos_duracion_reserva")
                Case "5"
                    tm5.Text = dbReader2("descripcion")
                    tr5.Text = dbReader2("minutos_duracion_reserva")
                Case "6"
                    tm6.Text = dbReader2("descripcion")
                    tr6.Text = dbReader2("minutos_duracion_reserva")
                Case "7"
                    tm7.Text = dbReader2("descripcion")
                    tr7.Text = dbReader2("minutos_duracion_reserva")
                Case "8"
                    tm8.Text = dbReader2("descripcion")
                    tr8.Text = dbReader2("minutos_duracion_reserva")
                Case "9"
                    tm9.Text = dbReader2("descripcion")
                    tr9.Text = dbReader2("minutos_duracion_reserva")
                Case "10"
                    tm10.Text = dbReader2("descripcion")
                    tr10.Text = dbReader2("minutos_duracion_reserva")
                Case "11"
                    tm11.Text = dbReader2("descripcion")
                    tr11.Text = dbReader2("minutos_duracion_reserva")
                Case "12"
                    tm12.Text = dbReader2("descripcion")
                    tr12.Text = dbReader2("minutos_duracion_reserva")
                Case "13"
                    tm13.Text = dbReader2("descripcion")
                    tr13.Text = dbReader2("minutos_duracion_reserva")
                Case "14"
                    tm14.Text = dbReader2("descripcion")
                    tr14.Text = dbReader2("minutos_duracion_reserva")
                Case "15"
                    tm15.Text = dbReader2("descripcion")
                    tr15.Text = dbReader2("minutos_duracion_reserva")
                Case "16"
                    tm16.Text = dbReader2("descripcion")
                    tr16.Text = dbReader2("minutos_duracion_reserva")
                Case "17"
                    tm17.Text = dbReader2("descripcion")
                    tr17.Text = dbReader2("minutos_duracion_reserva")
                Case "18"
                    tm18.Text = dbReader2("descripcion")
                    tr18.Text = dbReader2("minutos_duracion_reserva")
                Case "19"
                    tm19.Text = dbReader2("descripcion")
                    tr19.Text = dbReader2("minutos_duracion_reserva")
                Case "20"
                    tm20.Text = dbReader2("descripcion")
                    tr20.Text = dbReader2("minutos_duracion_reserva")
                Case "21"
                    tm21.Text = dbReader2("descripcion")
                    tr21.Text = dbReader2("minutos_duracion_reserva")
                Case "22"
                    tm22.Text = dbReader2("descripcion")
                    tr22.Text = dbReader2("minutos_duracion_reserva")
                Case "23"
                    tm23.Text = dbReader2("descripcion")
                    tr23.Text = dbReader2("minutos_duracion_reserva")
                Case "24"
                    tm24.Text = dbReader2("descripcion")
                    tr24.Text = dbReader2("minutos_duracion_reserva")
                Case "25"
                    tm25.Text = dbReader2("descripcion")
                    tr25.Text = dbReader2("minutos_duracion_reserva")
                Case "26"
                    tm26.Text = dbReader2("descripcion")
                    tr26.Text = dbReader2("minutos_duracion_reserva")
                Case "27"
                    tm27.Text = dbReader2("descripcion")
                    tr27.Text = dbReader2("minutos_duracion_reserva")
                Case "28"
                    tm28.Text = dbReader2("descripcion")
                    tr28.Text = dbReader2("minutos_duracion_reserva")
            End Select
        End While
        ' Releasing the shared connection here lets the next lookup, or form1, reopen it cleanly.
        form1.dbCon3.Close()
    End Sub

    ''' <summary>
    ''' The handler fires on every change of the text, including changes made by code. "-" marks a
    ''' slot with no type, so no query runs and the labels keep their current text. The idtmN
    ''' handlers in this file pass their own number and cover slots 1 to 14.
    ''' </summary>
    Private Sub idtm1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm1.TextChanged
        If Not idtm1.Text = "-" Then
            cargar_datos_tipo(idtm1.Text, "1")
        End If
    End Sub

    Private Sub idtm2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm2.TextChanged
        If Not idtm2.Text = "-" Then
            cargar_datos_tipo(idtm2.Text, "2")
        End If
    End Sub

    Private Sub idtm3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm3.TextChanged
        If Not idtm3.Text = "-" Then
            cargar_datos_tipo(idtm3.Text, "3")
        End If
    End Sub

    Private Sub idtm4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm4.TextChanged
        If Not idtm4.Text = "-" Then
            cargar_datos_tipo(idtm4.Text, "4")
        End If
    End Sub

    Private Sub idtm5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm5.TextChanged
        If Not idtm5.Text = "-" Then
            cargar_datos_tipo(idtm5.Text, "5")
        End If
    End Sub

    Private Sub idtm6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm6.TextChanged
        If Not idtm6.Text = "-" Then
            cargar_datos_tipo(idtm6.Text, "6")
        End If
    End Sub

    Private Sub idtm7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm7.TextChanged
        If Not idtm7.Text = "-" Then
            cargar_datos_tipo(idtm7.Text, "7")
        End If
    End Sub

    Private Sub idtm8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm8.TextChanged
        If Not idtm8.Text = "-" Then
            cargar_datos_tipo(idtm8.Text, "8")
        End If
    End Sub

    Private Sub idtm9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm9.TextChanged
        If Not idtm9.Text = "-" Then
            cargar_datos_tipo(idtm9.Text, "9")
        End If
    End Sub

    Private Sub idtm10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm10.TextChanged
        If Not idtm10.Text = "-" Then
            cargar_datos_tipo(idtm10.Text, "10")
        End If
    End Sub

    Private Sub idtm11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm11.TextChanged
        If Not idtm11.Text = "-" Then
            cargar_datos_tipo(idtm11.Text, "11")
        End If
    End Sub

    Private Sub idtm12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm12.TextChanged
        If Not idtm12.Text = "-" Then
            cargar_datos_tipo(idtm12.Text, "12")
        End If
    End Sub

    Private Sub idtm13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm13.TextChanged
        If Not idtm13.Text = "-" Then
            cargar_datos_tipo(idtm13.Text, "13")
        End If
    End Sub

    Private Sub idtm14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm14.TextChanged
        If Not idtm14.Text = "-" Then
            cargar_datos_tipo(idtm14.Text, "14")
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the type handlers, skipping "-", but the value goes to
    ''' cargar_datos_maquina with slot "1" instead of the type lookup.
    ''' </summary>
    Private Sub idm1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm1.TextChanged
        If Not idm1.Text = "-" Then
            cargar_datos_maquina(idm1.Text, "1")
        End If
    End Sub

#End Region

End Class
