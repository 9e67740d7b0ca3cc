' Identifies a presented card for terminals 6, 7, 8, 10 and 11 and decides whether to open that
' terminal's door. Each UserIdentifytarjetaN looks the card up in the usuarios table by either
' card column. It stores the matched id and name in that terminal's pair of fields and in the
' shared textcompro boxes, then closes the connection. When the sist_web_link setting is "1", a
' remote validateterminal request decides access, the terminal's KBIOMAXctlN control opens its
' relay or shows a denial, and the function ends. Otherwise an unknown card is written to ntarjeta
' and passed to UPDATE_CONFIGURACION, and a known card goes on to CodeSearchN and ShowWelcomeN.
Imports System.IO
Imports System.Activator
Imports DxVBLib
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices
Imports System.Drawing.Color
Imports System.Data.OleDb
Imports System.Security
Imports System.Security.Cryptography
Imports System.Net
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Web

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each terminal has its own name and id pair, so a read on one terminal does not overwrite
    ''' another terminal's matched user. Only a matching row sets them, so they keep their old
    ''' values when a later card is not found.
    ''' </summary>
    Private nom_usu_term6 As String
    Private id_usu_term6 As String
    Private nom_usu_term7 As String
    Private id_usu_term7 As String
    Private nom_usu_term8 As String
    Private id_usu_term8 As String
    Private nom_usu_term10 As String
    Private id_usu_term10 As String
    Private nom_usu_term11 As String
    Private id_usu_term11 As String

    ''' <summary>
    ''' Looks up the card, then either lets the remote service decide access or hands a known card
    ''' to the terminal 6 follow-up. It returns the user's id only on the local known-card path and
    ''' returns Nothing everywhere else.
    ''' </summary>
    Function UserIdentifytarjeta6(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet As Byte
        Dim strResponseText As String

        ' Closing first means the Open below starts from a closed connection, even when an earlier
        ' call left it open. Opening an already open MySqlConnection would throw.
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        ' If the query fails, the error is logged and the function returns Nothing immediately.
        ' Neither the web check nor the unknown-card recording runs for that card.
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        ' If several rows match, each row overwrites the previous one and the last row read wins.
        ' An example is one user with the card in Tarjeta and another with it in Tarjeta2. When no
        ' row matches, sEnrollName stays empty but nom_usu_term6 keeps an earlier card's name,
        ' which is why the later display code tests sEnrollName instead of the field.
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            ''---para compra--
            id_usu_term6 = Reader("id")
            nom_usu_term6 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        ' The connection is closed before any web call, so it is not held open during the remote
        ' request.
        dbCon.Close()


        ''enviar a puerta
        If My.Settings.sist_web_link <> "1" Then
            ''no enviar a puerta
        Else
            ' From here the remote reply alone decides access. The function exits after the door
            ' step, so CodeSearch6, ShowWelcome6 and the unknown-card recording below are all
            ' skipped.
            Dim myWebClient As New WebClient
            ' Only the one case string is handled. With any other tipo_sist_web_link value, no
            ' request is made, strResponseText stays unset and the card is denied below.
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    ' The terminal number indexes id_w_t_web_link_array. An empty entry falls back
                    ' to service terminal id "6".
                    If id_w_t_web_link_array(6) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(6)
                    Else
                        id_tr_puerta = "6"
                    End If
                    Try
                        ' The card code and terminal id are appended directly to ruta_web_link. A
                        ' base ending in a slash therefore gives
                        ' base/validateterminal?cardCode=…&idTerminal=….
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        ' The body is read unless the reported length is zero (a reply without
                        ' a length is read too). An empty reply leaves the text empty and the
                        ' card is denied.
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        ' Only the first character decides access. A reply of "1" or "1 ok"
                        ' becomes "1" and grants, while "0" or "true" does not.
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            ' The relay arguments come from this terminal's text boxes. With rp6 at "2" and
            ' segaper6 at "3", ActivateRelay gets 1 and 30. Val gives 0 for empty or non-numeric
            ' text, so an empty rp6 gives -1.
            If strResponseText = "1" Then
                ''SI
                rRet = KBIOMAXctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                ' The name part is blank when no local row matched, so a card known only to the
                ' remote service shows just the message. The name and the message each pass
                ' through KimLib01.StringLen20 before being joined for WriteDisplay.
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term6))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                ' rRet takes each device call's Byte result, and the next call overwrites it
                ' without the value being checked.
                rRet = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                rRet = KBIOMAXctl6.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                ''NO
                rRet = KBIOMAXctl6.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term6), 35, 2)
                ' Denial covers a "0" reply, an empty reply, a request that raised WebException,
                ' and an integration type other than the handled one.
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        ' This is reached only when the web link setting is not "1". The unmatched card is shown
        ' as unknown in the shared boxes, its number goes to ntarjeta, and UPDATE_CONFIGURACION
        ' receives the card with 26.
        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        ' Setting the function name as its result happens only here, before the terminal 6 lookup
        ' and welcome run with the stored name.
        UserIdentifytarjeta6 = sEnrollName
        CodeSearch6(sEnrollName, nom_usu_term6)
        ShowWelcome6(nom_usu_term6)
    End Function

    ''' <summary>
    ''' Follows the same flow as UserIdentifytarjeta6, bound to terminal 7. It fills nom_usu_term7
    ''' and id_usu_term7, sends entry 7 of id_w_t_web_link_array (or "7"), and drives KBIOMAXctl7
    ''' with rp7 and segaper7.
    ''' </summary>
    Function UserIdentifytarjeta7(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet7 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        ' textcompro and textcompro2 are shared by every terminal. A card read here replaces
        ' whatever another terminal showed last, while the per-terminal name stays in
        ' nom_usu_term7.
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            ''---para compra--
            id_usu_term7 = Reader("id")
            nom_usu_term7 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()


        ''enviar a puerta
        If My.Settings.sist_web_link <> "1" Then
            ''no enviar a puerta
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    ' An empty entry, not only an unset one, sends the terminal's own number. With
                    ' entry 7 empty, the request carries idTerminal=7.
                    If id_w_t_web_link_array(7) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(7)
                    Else
                        id_tr_puerta = "7"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        ' GetResponse raises WebException both for an HTTP error status and for a
                        ' network failure. The Catch logs both, and the card is then denied.
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            ' A granted card here still makes the function return Nothing, because the result
            ' variable is set only on the local path.
            If strResponseText = "1" Then
                ''SI
                rRet7 = KBIOMAXctl7.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                ' The display text depends on sEnrollName from this call, not on the possibly
                ' older nom_usu_term7.
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term7))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                rRet7 = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                rRet7 = KBIOMAXctl7.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                ''NO
                rRet7 = KBIOMAXctl7.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term7), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        ' A known card skips this block. An unknown one never reaches CodeSearch7 or ShowWelcome7.
        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        UserIdentifytarjeta7 = sEnrollName
        CodeSearch7(sEnrollName, nom_usu_term7)
        ShowWelcome7(nom_usu_term7)
    End Function

    ''' <summary>
    ''' Terminal 8 variant of the same lookup and access flow. It uses nom_usu_term8, id_usu_term8,
    ''' KBIOMAXctl8, rp8 and segaper8.
    ''' </summary>
    Function UserIdentifytarjeta8(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet8 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        ' Both Reader.Item(...) and Reader(...) read the named column of the current row. The loop
        ' body runs once per matching row, so the last match defines the stored name.
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            ''---para compra--
            id_usu_term8 = Reader("id")
            nom_usu_term8 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()


        ''enviar a puerta
        If My.Settings.sist_web_link <> "1" Then
            ''no enviar a puerta
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    ' The configured remote terminal id overrides the local number, so terminal 8
                    ' can be reported to the service under a different id.
                    If id_w_t_web_link_array(8) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(8)
                    Else
                        id_tr_puerta = "8"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            ' This terminal's own boxes set the relay call. For example, segaper8 at "0.5" gives
            ' 0.5 * 10 = 5 as the second argument, and rp8 at "1" gives relay argument 0.
            If strResponseText = "1" Then
                ''SI
                rRet8 = KBIOMAXctl8.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term8))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                ' ActivateDigitalOutput always gets the fixed 3 and 5, whatever the text-box
                ' settings are.
                rRet8 = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                rRet8 = KBIOMAXctl8.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                ''NO
                rRet8 = KBIOMAXctl8.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term8), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        ' The shared boxes get placeholder values so the operator sees the card as unknown, while
        ' ntarjeta keeps the raw card number.
        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        ' The result is the id column of the last matching row, as read into sEnrollName.
        UserIdentifytarjeta8 = sEnrollName
        CodeSearch8(sEnrollName, nom_usu_term8)
        ShowWelcome8(nom_usu_term8)
    End Function

    ''' <summary>
    ''' Terminal 10 variant of the same flow. Terminal 9 has no handler in this group.
    ''' </summary>
    Function UserIdentifytarjeta10(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet10 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        ' A failure here, such as an unavailable server, produces only a notification. The caller
        ' gets Nothing and the door is not touched.
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            ''---para compra--
            id_usu_term10 = Reader("id")
            nom_usu_term10 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()


        ''enviar a puerta
        If My.Settings.sist_web_link <> "1" Then
            ''no enviar a puerta
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    ' Index 10 is read directly, so id_w_t_web_link_array needs an upper bound of
                    ' at least 10.
                    If id_w_t_web_link_array(10) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(10)
                    Else
                        id_tr_puerta = "10"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        ' The full reply is logged before it is cut to its first character, so the
                        ' notification keeps the complete text while only the first character
                        ' decides access.
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            ' A "10" reply also grants, because only its leading "1" is compared.
            If strResponseText = "1" Then
                ''SI
                rRet10 = KBIOMAXctl10.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term10))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                rRet10 = KBIOMAXctl10.ActivateDigitalOutput(3, 5)
                rRet10 = KBIOMAXctl10.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                ''NO
                rRet10 = KBIOMAXctl10.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term10), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            ' UPDATE_CONFIGURACION gets the same 26 for every terminal, and the terminal number is
            ' not passed along with the card.
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        UserIdentifytarjeta10 = sEnrollName
        ' CodeSearch10 runs before ShowWelcome10, and both use the name stored in nom_usu_term10
        ' from the last matching row.
        CodeSearch10(sEnrollName, nom_usu_term10)
        ShowWelcome10(nom_usu_term10)
    End Function

    ''' <summary>
    ''' Terminal 11 variant of the same lookup and access flow, using the terminal 11 fields, device
    ''' control and text boxes.
    ''' </summary>
    Function UserIdentifytarjeta11(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet11 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        ' Even when the web link decides access, this loop still updates the shared boxes and the
        ' terminal 11 fields first.
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            ''---para compra--
            id_usu_term11 = Reader("id")
            nom_usu_term11 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()


        ''enviar a puerta
        If My.Settings.sist_web_link <> "1" Then
            ''no enviar a puerta
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    ' Index 11 must exist in id_w_t_web_link_array, and an empty value there falls
                    ' back to "11".
                    If id_w_t_web_link_array(11) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(11)
                    Else
                        id_tr_puerta = "11"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        ' Only WebException is caught here, and it is logged with its full text
                        ' before the card is denied.
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            ' An empty rp11 or segaper11 becomes 0 through Val, giving relay argument -1 or a
            ' second argument of 0.
            If strResponseText = "1" Then
                ''SI
                rRet11 = KBIOMAXctl11.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term11))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                rRet11 = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                rRet11 = KBIOMAXctl11.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                ''NO
                rRet11 = KBIOMAXctl11.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term11), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            ' Exiting here skips the local unknown-card and welcome steps for every web-validated
            ' card.
            Exit Function
        End If

        ' sEnrollName is empty only when no usuarios row had this card in Tarjeta or Tarjeta2.
        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        UserIdentifytarjeta11 = sEnrollName
        CodeSearch11(sEnrollName, nom_usu_term11)
        ' The welcome is shown only after CodeSearch11 has run for the same user.
        ShowWelcome11(nom_usu_term11)
    End Function
End Class
