' Checks a card code presented at the second terminal, then either lets a web service decide
' access or passes the match to the local welcome or unknown-card screens. UserIdentifytarjeta2
' first queries the usuarios table on the shared dbCon4 connection. It copies the matched row's id
' and full name into form-level fields and text boxes that later steps read. When
' My.Settings.sist_web_link is "1", the first character of an HTTP reply chooses between a denial
' message and a grant, which pulses a relay and writes the LCD on one KBIOMAXctl terminal; the
' function ends there. Otherwise an unmatched card records the code and shows the no-user screen,
' while a match returns the id and runs CodeSearch2 and then ShowWelcome2.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Security
Imports System.Data.Odbc
Imports System.Drawing.Imaging
Imports System.Net

Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' Returns the matched user's id only on the local path when a row is found. It returns Nothing
    ''' when the query fails, whenever the web link is enabled (grant or deny), and when no row
    ''' matches. sUserFIR is the card code as text. It is bound as the SQL parameter, concatenated
    ''' into the web query string and, for unknown cards, shown in ntarjeta and passed to
    ''' UPDATE_CONFIGURACION.
    ''' </summary>
    Public Function UserIdentifytarjeta2(ByVal sUserFIR As String) As String
        ' The command and reader are created fresh on each call, while the connection dbCon4 is
        ' form state shared with other code.
        Dim dbCon4_reader As IDataReader
        Dim dbCon4_cmd As MySqlCommand

        ' id_ starts as Nothing, and VB compares Nothing equal to "". The later id_ = "" checks
        ' therefore treat "no row read" and a row with an empty id the same way.
        Dim id_ As String = Nothing
        ' respon stays Nothing unless a web reply body is read. Any value other than "1", Nothing
        ' included, leads to the denial branch.
        Dim respon As String = Nothing
        Dim bResult As Byte

        ' linea2 carries the user's name, after StringLen20, as the first part of the grant
        ' display text.
        Dim linea2 As String

        ' Closing before Open makes the query start from a closed connection, even if an earlier
        ' caller left dbCon4 open.
        If dbCon4 IsNot Nothing Then dbCon4.Close()
        dbCon4.Open()
        dbCon4_cmd = New MySqlCommand
        dbCon4_cmd.Connection = dbCon4
        ' Matches the code against either card column, so a user holding two cards is found by
        ' either one. The single @tarjeta parameter serves both comparisons, and the card text
        ' reaches the server as a parameter value rather than as part of the SQL text.
        dbCon4_cmd.CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
        dbCon4_cmd.Parameters.AddWithValue("@tarjeta", sUserFIR)
        dbCon4_cmd.CommandType = CommandType.Text
        Try
            dbCon4_reader = dbCon4_cmd.ExecuteReader()
        Catch ex As Exception
            ' If the reader cannot be opened, the error is logged and the function returns Nothing
            ' at once. Neither the web check nor the local screens run for this card.
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try
        ' Each matching row overwrites the same fields, so when several rows match the last row
        ' read wins. An example is one user's Tarjeta and another user's Tarjeta2 equal to the
        ' same code. With no match the body never runs, and nom_usu_term2 and the text boxes keep
        ' whatever an earlier card left there.
        While dbCon4_reader.Read
            id_ = CStr(dbCon4_reader.Item("id"))
            ' id_usu_term2 and nom_usu_term2 are form-level, so they carry this user to the
            ' display text below and beyond this call. The local id_ is what decides the return
            ' value.
            id_usu_term2 = CStr(dbCon4_reader.Item("id"))
            nom_usu_term2 = CStr(dbCon4_reader.Item("Nombre")) & " " & CStr(dbCon4_reader.Item("apellidos"))
            ' The text boxes are filled here even on the web path, before the grant or denial is
            ' known.
            textcompro.Text = CStr(dbCon4_reader.Item("id"))
            textcompro2.Text = CStr(dbCon4_reader.Item("Nombre")) & " " & CStr(dbCon4_reader.Item("apellidos"))

        End While
        dbCon4_reader = Nothing
        ' The connection is closed before any web request, so it is not held open while waiting on
        ' the service.
        dbCon4.Close()

        ' With the web link enabled, the remote service decides access and every outcome reaches
        ' the Exit Function after the grant or denial. The function then returns Nothing, and the
        ' local unknown-card and welcome steps below are skipped.
        If My.Settings.sist_web_link = "1" Then

            Dim client As New WebClient

            ' Without this reset, a name left in the form field by an earlier card would appear in
            ' this card's denial text.
            If id_ = "" Then
                nom_usu_term2 = ""
            End If

            ' Only the value "Syltek" is handled. Any other setting sends no request, leaves
            ' respon as Nothing and so falls into the denial branch.
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"

                    ' This is the terminal id the service receives. It is separate from the
                    ' KBIOMAXctl terminal that the ipp boxes choose later for the relay.
                    Dim id_terminal_web_link As String
                    ' The id comes from the ParamInput box on the parametros form that matches
                    ' puerta; puerta2 is what picks the relay door below. A puerta outside "1" to
                    ' "15" leaves id_terminal_web_link as Nothing.
                    Select Case puerta
                        Case "1"
                            id_terminal_web_link = parametros.ParamInput1.Text
                        Case "2"
                            id_terminal_web_link = parametros.ParamInput2.Text
                        Case "3"
                            id_terminal_web_link = parametros.ParamInput3.Text
                        Case "4"
                            id_terminal_web_link = parametros.ParamInput4.Text
                        Case "5"
                            id_terminal_web_link = parametros.ParamInput5.Text
                        Case "6"
                            id_terminal_web_link = parametros.ParamInput6.Text
                        Case "7"
                            id_terminal_web_link = parametros.ParamInput7.Text
                        Case "8"
                            id_terminal_web_link = parametros.ParamInput8.Text
                        Case "9"
                            id_terminal_web_link = parametros.ParamInput9.Text
                        Case "10"
                            id_terminal_web_link = parametros.ParamInput10.Text
                        Case "11"
                            id_terminal_web_link = parametros.ParamInput11.Text
                        Case "12"
                            id_terminal_web_link = parametros.ParamInput12.Text
                        Case "13"
                            id_terminal_web_link = parametros.ParamInput13.Text
                        Case "14"
                            id_terminal_web_link = parametros.ParamInput14.Text
                        Case "15"
                            id_terminal_web_link = parametros.ParamInput15.Text
                    End Select

                    ' Nothing, an empty box and "0" all fall back to terminal "1", because Nothing
                    ' compares equal to "" here. For example, puerta "3" with ParamInput3 empty
                    ' sends idTerminal=1.
                    If id_terminal_web_link = "" Or id_terminal_web_link = "0" Then
                        id_terminal_web_link = "1"
                    End If

                    Try
                        ' The URL is plain concatenation of the base path setting,
                        ' "validateterminal", the card code and the terminal id. For card 1234 and
                        ' terminal 1 it ends in validateterminal?cardCode=1234&idTerminal=1, so
                        ' the base path has to supply its own trailing separator.
                        Dim url As New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_terminal_web_link)
                        ' The full request URL is logged before sending, so the log shows what was
                        ' asked even when the call then fails.
                        insertar_notificacion("Syltek - Consulta: " & url.ToString, "0")
                        ' For a non-success HTTP status, GetResponse throws a WebException, which
                        ' the Catch below logs. respon then stays Nothing and the card is denied.
                        Dim objWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(url), System.Net.HttpWebRequest)
                        ' The body is read unless the response declares a zero Content-Length; a
                        ' reply without that header (-1) is read too. An empty body leaves respon
                        ' empty, which the check below treats as a denial.
                        Using respuesta As System.Net.WebResponse = objWebRequest.GetResponse()
                            If respuesta.ContentLength <> 0 Then
                                ' The reader is closed explicitly after ReadToEnd, and the Using
                                ' block then disposes the response.
                                Dim objStreamReader As New System.IO.StreamReader(respuesta.GetResponseStream)
                                respon = objStreamReader.ReadToEnd
                                objStreamReader.Close()
                            End If
                        End Using
                        ' The raw body is logged in full before it is cut to one character.
                        insertar_notificacion("Syltek - " & respon, "0")
                        ' Only the first character decides. A reply starting with "1" becomes "1"
                        ' and grants, while "0" or any other first character denies.
                        respon = Mid(respon, 1, 1)
                    Catch wer As System.Net.WebException
                        ' The WebException is logged and not rethrown. A service outage or refusal
                        ' therefore ends in the denial branch rather than an error leaving the
                        ' function.
                        insertar_notificacion("Syltek - Error: " & wer.ToString, "0")
                    End Try

            End Select

            If respon = "1" Then
                ' puerta2 chooses the door, and with it the relay field rpN and the open-time
                ' field (segaper for door 1, segaper2 to segaper4 for the others). The door's ipp box then
                ' chooses which of the fifteen KBIOMAXctl terminals receives the commands. A
                ' puerta2 outside "1" to "4" or an ipp box outside "1" to "15" activates no relay,
                ' yet the grant is still logged after the End If.
                If puerta2 = "1" Then

                    If ipp1.Text = "1" Then
                        ' rp1 holds a 1-based relay number, which ActivateRelay receives as a
                        ' 0-based index, and segaper's value is multiplied by ten. So rp1 "2" and
                        ' segaper "3" send relay 1 with 30. Val returns 0 for empty or non-numeric
                        ' text, so an empty rp1 sends -1 and an empty segaper sends 0.
                        bResult = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        ' The name is passed through StringLen20 before it is joined to the grant
                        ' text, and the same steps repeat in every terminal block.
                        linea2 = StringLen20(nom_usu_term2)
                        ' The grant literal is already 20 characters: two spaces, the 16
                        ' characters of the message, then two spaces.
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                        ' The name part comes first and the grant text second, joined into one
                        ' string for a single WriteDisplay call.
                        bResult = KBIOMAXctl1.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    ' The checks are separate Ifs rather than ElseIf, but ipp1.Text can equal only
                    ' one value, so at most one terminal block runs per grant.
                    If ipp1.Text = "2" Then
                        bResult = KBIOMAXctl2.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl2.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp1.Text = "3" Then
                        bResult = KBIOMAXctl3.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl3.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If

                    If ipp1.Text = "4" Then
                        bResult = KBIOMAXctl4.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl4.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp1.Text = "5" Then
                        bResult = KBIOMAXctl5.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl5.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    ' For example, ipp1 "6", rp1 "1" and segaper "4" drive KBIOMAXctl6 with relay
                    ' 0 and 40, followed by its digital output and display write.
                    If ipp1.Text = "6" Then
                        bResult = KBIOMAXctl6.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl6.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp1.Text = "7" Then
                        bResult = KBIOMAXctl7.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl7.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp1.Text = "8" Then
                        bResult = KBIOMAXctl8.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl8.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp1.Text = "9" Then
                        bResult = KBIOMAXctl9.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl9.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl9.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    ' Values are compared as whole strings, so "10" matches only this block and
                    ' never the "1" block above.
                    If ipp1.Text = "10" Then
                        bResult = KBIOMAXctl10.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl10.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl10.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp1.Text = "11" Then
                        bResult = KBIOMAXctl11.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl11.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp1.Text = "12" Then
                        bResult = KBIOMAXctl12.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl12.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp1.Text = "13" Then
                        bResult = KBIOMAXctl13.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl13.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl13.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp1.Text = "14" Then
                        bResult = KBIOMAXctl14.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl14.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp1.Text = "15" Then
                        bResult = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, (Val(segaper.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl15.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                ElseIf puerta2 = "2" Then

                    If ipp2.Text = "1" Then
                        ' Door 2 repeats the terminal selection above, using ipp2, rp2 and segaper2
                        ' in place of ipp1, rp1 and segaper.
                        bResult = KBIOMAXctl1.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl1.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "2" Then
                        ' Door 2 times come from segaper2, read with Val. segaper2 "2.5" gives 2.5
                        ' and so passes 25, while rp2 "3" passes relay index 2.
                        bResult = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl2.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "3" Then
                        bResult = KBIOMAXctl3.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl3.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If

                    If ipp2.Text = "4" Then
                        bResult = KBIOMAXctl4.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl4.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "5" Then
                        bResult = KBIOMAXctl5.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl5.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "6" Then
                        bResult = KBIOMAXctl6.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl6.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "7" Then
                        bResult = KBIOMAXctl7.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl7.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "8" Then
                        bResult = KBIOMAXctl8.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl8.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "9" Then
                        bResult = KBIOMAXctl9.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl9.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl9.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    ' As with door 1, each ipp2 value maps to the KBIOMAXctl terminal with the
                    ' same number. "10" sends all three commands to KBIOMAXctl10 only.
                    If ipp2.Text = "10" Then
                        bResult = KBIOMAXctl10.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl10.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl10.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "11" Then
                        bResult = KBIOMAXctl11.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl11.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "12" Then
                        bResult = KBIOMAXctl12.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl12.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "13" Then
                        bResult = KBIOMAXctl13.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl13.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl13.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "14" Then
                        bResult = KBIOMAXctl14.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl14.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp2.Text = "15" Then
                        bResult = KBIOMAXctl15.ActivateRelay(Val(rp2.Text) - 1, (Val(segaper2.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl15.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                ElseIf puerta2 = "3" Then

                    ' Door 3 uses ipp3, rp3 and segaper3. For example, ipp3 "4", rp3 "1" and
                    ' segaper3 "5" drive KBIOMAXctl4 with relay 0 and 50.
                    If ipp3.Text = "1" Then
                        bResult = KBIOMAXctl1.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl1.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "2" Then
                        bResult = KBIOMAXctl2.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl2.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "3" Then
                        bResult = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl3.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If

                    If ipp3.Text = "4" Then
                        bResult = KBIOMAXctl4.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl4.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "5" Then
                        bResult = KBIOMAXctl5.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl5.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "6" Then
                        bResult = KBIOMAXctl6.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl6.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "7" Then
                        bResult = KBIOMAXctl7.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl7.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "8" Then
                        bResult = KBIOMAXctl8.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl8.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "9" Then
                        bResult = KBIOMAXctl9.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl9.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl9.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    ' Only the terminal changes between these blocks. Door 3's rp3 and segaper3
                    ' feed every one of them, so all terminals used for door 3 get the same relay
                    ' number and time.
                    If ipp3.Text = "10" Then
                        bResult = KBIOMAXctl10.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl10.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl10.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "11" Then
                        bResult = KBIOMAXctl11.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl11.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "12" Then
                        bResult = KBIOMAXctl12.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl12.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "13" Then
                        bResult = KBIOMAXctl13.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl13.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl13.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "14" Then
                        bResult = KBIOMAXctl14.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl14.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp3.Text = "15" Then
                        bResult = KBIOMAXctl15.ActivateRelay(Val(rp3.Text) - 1, (Val(segaper3.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl15.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If

                ElseIf puerta2 = "4" Then

                    If ipp4.Text = "1" Then
                        ' Door 4 reads ipp4, rp4 and segaper4 in the same way. For example, ipp4
                        ' "15", rp4 "3" and segaper4 "2" drive KBIOMAXctl15 with relay 2 and 20.
                        bResult = KBIOMAXctl1.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl1.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "2" Then
                        bResult = KBIOMAXctl2.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl2.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "3" Then
                        bResult = KBIOMAXctl3.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl3.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If

                    If ipp4.Text = "4" Then
                        bResult = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl4.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "5" Then
                        bResult = KBIOMAXctl5.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl5.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "6" Then
                        bResult = KBIOMAXctl6.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl6.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "7" Then
                        bResult = KBIOMAXctl7.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl7.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "8" Then
                        bResult = KBIOMAXctl8.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl8.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "9" Then
                        bResult = KBIOMAXctl9.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl9.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl9.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "10" Then
                        bResult = KBIOMAXctl10.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl10.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl10.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "11" Then
                        bResult = KBIOMAXctl11.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl11.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    ' As in the other doors, the relay, the digital output and the display write
                    ' all go to the one terminal chosen by ipp4.
                    If ipp4.Text = "12" Then
                        bResult = KBIOMAXctl12.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl12.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "13" Then
                        bResult = KBIOMAXctl13.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl13.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl13.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "14" Then
                        bResult = KBIOMAXctl14.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl14.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                    If ipp4.Text = "15" Then
                        bResult = KBIOMAXctl15.ActivateRelay(Val(rp4.Text) - 1, (Val(segaper4.Text) * 10))
                        linea2 = StringLen20(nom_usu_term2)
                        Dim linea3 = "  ACCESO PERMITIDO  "
                        linea3 = StringLen20(linea3)
                        'LCD
                        bResult = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                        bResult = KBIOMAXctl15.WriteDisplay(linea2 & linea3)
                        'fin lcd
                    End If
                End If
                ' The grant is logged after whichever display call ran. The log entry does not
                ' depend on the values the terminal calls returned, only on the service reply.
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                ' On denial no relay is activated, and the message goes to KBIOMAXctl2 whatever
                ' terminal ipp1 names. The leading literal is 20 characters, so the name starts at
                ' the 21st character of the text. The name comes from nom_usu_term2, which is
                ' empty when the lookup above found no row.
                bResult = KBIOMAXctl2.WriteDisplay2("   ACCESO DENEGADO  " & nom_usu_term2, 35, 2)
                ' The denial is logged the same way. No local screen such as ShowNoUser2 is shown
                ' on the web path, whether or not the card was found in usuarios.
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            ' Ends the web path for both outcomes. No return value was assigned, so the caller
            ' receives Nothing.
            Exit Function
        End If

        ' Local path: a card with no matching row, or whose row gave an empty id, gets placeholder
        ' values in the two text boxes and its raw code in ntarjeta.
        If id_ = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            ' UPDATE_CONFIGURACION receives the unrecognised code together with 26. This happens
            ' before ShowNoUser2, and only for unknown cards.
            UPDATE_CONFIGURACION(sUserFIR, 26)
            ShowNoUser2()
            ' An unknown card returns Nothing here, unlike a match, which returns its id below.
            Exit Function
        End If

        ' The return value is set before the follow-up calls. If CodeSearch2 or ShowWelcome2
        ' throws, the exception leaves the function instead of the id.
        UserIdentifytarjeta2 = id_


        ' CodeSearch2 gets the id and full name from the last matched row. ShowWelcome2 runs only
        ' after it returns, using the same name.
        CodeSearch2(id_, nom_usu_term2)
        ShowWelcome2(nom_usu_term2)

    End Function

End Class
