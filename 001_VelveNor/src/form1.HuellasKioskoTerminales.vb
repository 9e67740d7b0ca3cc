' Identifies fingerprints for the kiosk and for terminals 2, 6, 7, 8, 9, 10, 13 and 14, and looks
' up each matched user in the MySQL usuarios table. Each UserIdentify function follows the same
' path. It matches the template, keeps the last four characters of the matched ID, and reads
' nombre and apellidos. It then stores the ID and name in the terminal's own fields and in the
' shared textcompro and textcompro2 boxes, and calls that terminal's CodeSearch routine. Terminals
' 2 and 6 can instead ask a Syltek web service for a decision and drive their device directly.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Imports MySql
Imports System.IO
Imports System.Data
Imports Microsoft.VisualBasic
Imports KNet
Imports System.IO.Ports
Imports System.Web
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports NITGEN.SDK.NBioBSP
Imports System.Management

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    '============================================================================================================================================================================================
    'VARIABLES IDENTIFY
    '============================================================================================================================================================================================
    Public m_NBioAPI As NBioAPI
    ''' <summary>
    ''' Used only by UserIdentify2 when Sistema_Huellas_nuevo is "1". IdentifyData compares the
    ''' freshly captured FIR against this index and reports the matching entry's ID through FP_INFO.
    ''' </summary>
    Public m_IndexSearch As NBioAPI.IndexSearch

    '============================================================================================================================================================================================
    'IDENTIFY KIOSKO
    '============================================================================================================================================================================================
    ''' <summary>
    ''' Each terminal keeps the last identified ID and full name between scans. An unmatched
    ''' scan stores "----" and "Desconocido".
    ''' </summary>
    Dim nom_usu_kiosko As String
    Dim id_usu_kiosko As String

    '============================================================================================================================================================================================
    'IDENTIFY TERMINAL 2
    '============================================================================================================================================================================================

    '============================================================================================================================================================================================
    'IDENTIFY TERMINAL 6
    '============================================================================================================================================================================================

    '============================================================================================================================================================================================
    'IDENTIFY TERMINAL 7
    '============================================================================================================================================================================================

    '============================================================================================================================================================================================
    'IDENTIFY TERMINAL 8
    '============================================================================================================================================================================================

    '============================================================================================================================================================================================
    'IDENTIFY TERMINAL 9
    '============================================================================================================================================================================================
    Dim nom_usu_term9 As String
    ''' <summary>
    ''' Terminal 9's last result. UserIdentify9 overwrites both fields on every scan and passes them
    ''' on to CodeSearch9.
    ''' </summary>
    Dim id_usu_term9 As String

    '============================================================================================================================================================================================
    'IDENTIFY TERMINAL 10
    '============================================================================================================================================================================================

    '============================================================================================================================================================================================
    'IDENTIFY TERMINAL 13
    '============================================================================================================================================================================================
    Dim nom_usu_term13 As String
    ''' <summary>
    ''' Terminal 13's last result. UserIdentify13 overwrites both fields on every scan and passes
    ''' them on to CodeSearch13.
    ''' </summary>
    Dim id_usu_term13 As String

    '============================================================================================================================================================================================
    'IDENTIFY TERMINAL 14
    '============================================================================================================================================================================================

#Region "FUNCIONES"
    '////////////////////////////////////////////////////////
    'BUSQUEDA EN TERMINAL
    '////////////////////////////////////////////////////////

    Public Function UserIdentify_kiosko(ByVal sUserFIR As String) As String
        ' Returns the four-character ID on a match and "----" on no match. If the query fails, it
        ' logs the error and returns Nothing without calling CodeSearch_kiosko.
        Dim resultado As String = ""
        Dim UserID As String

        ' An empty string from the identify call means no match and sends control to the Else
        ' branch.
        UserID = NSDK.NDSK_IdentifyUser(sUserFIR, 5)
        If UserID <> "" Then
            ' dbCon is shared by every terminal function, and Open on a connection that is already
            ' open throws. Each function therefore closes it first, which also clears a connection
            ' left open by an earlier failed query.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            ' Right keeps the last four characters: "000123" becomes "0123". An ID shorter than
            ' four characters is kept whole.
            UserID = Microsoft.VisualBasic.Right(UserID, 4)

            ' textcompro and textcompro2 are shared by all terminals, so they show whichever
            ' terminal finished last.
            textcompro.Text = UserID
            id_usu_kiosko = UserID
            resultado = UserID

            Dim dbReader As IDataReader = Nothing
            Dim dbCommand As MySqlCommand = New MySqlCommand

            dbCommand.Connection = dbCon
            ' The ID travels as a parameter value rather than as part of the SQL text.
            dbCommand.CommandText = "SELECT * FROM usuarios where id = @id"
            dbCommand.Parameters.AddWithValue("@id", UserID)

            dbCommand.CommandType = CommandType.Text


            Try
                dbReader = dbCommand.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' Leaving here skips the result assignment, so the caller gets Nothing.
                ' CodeSearch_kiosko is not called, and dbCon stays open until the next call closes
                ' it.
                Exit Function
            End Try

            ' If several rows match, the last row's name wins. If none match, the per-terminal
            ' name and the name box are empty, while the ID field already holds the new ID.
            nom_usu_kiosko = ""
            textcompro2.Text = ""
            Do While dbReader.Read
                ' The name is nombre, one space, then apellidos: "A" and "B C" give "A B C".
                textcompro2.Text = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))

                nom_usu_kiosko = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))
            Loop
            dbReader = Nothing
            dbCon.Close()
        Else
            ' On no match, resultado stays empty and the "----" marker makes the function return
            ' "----".
            textcompro.Text = "----"
            id_usu_kiosko = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_kiosko = "Desconocido"
        End If

        ' This test reads the kiosk ID set above.
        If id_usu_kiosko <> "----" Then
            UserIdentify_kiosko = resultado
        Else
            UserIdentify_kiosko = "----"

        End If

        ' Runs on both outcomes. It receives either the matched ID and name, or "----" and
        ' "Desconocido".
        CodeSearch_kiosko(id_usu_kiosko, nom_usu_kiosko)


    End Function

    ''' <summary>
    ''' Follows the kiosk flow for terminal 2, with two differences. The match can come from a live
    ''' capture on the NBioAPI device instead of the passed template. When sist_web_link is "1", a
    ''' Syltek check decides access and the function ends early, returning Nothing without calling
    ''' CodeSearch2.
    ''' </summary>
    Public Function UserIdentify2(ByVal sUserFIR As String) As String

        Dim resultado As String = ""
        Dim UserID As String
        Dim m_Data As NBioAPI.IndexSearch.FP_INFO
        ' Any other value uses the NSDK routine for terminal 2 with the template the caller
        ' passed.
        If My.Settings.Sistema_Huellas_nuevo = "1" Then
            Dim object1 As New NBioAPI.IndexSearch.CALLBACK_INFO_0
            Dim ret As UInt32
            Dim count As UInt32
            Dim valor1 As String
            Dim m_FIR2 As NBioAPI.Type.HFIR

            ' The device stays open only for the capture. It is closed before the index search,
            ' which works on the captured FIR held in m_FIR2.
            m_NBioAPI.OpenDevice(255)
            ret = m_NBioAPI.Capture(m_FIR2)
            valor1 = ret.ToString
            ' A failed capture leaves ret non-zero, and the search below is then skipped.
            If CInt(valor1) <> 0 Then
                m_NBioAPI.CloseDevice(255)

            End If
            m_NBioAPI.CloseDevice(255)

            m_IndexSearch.GetDataCount(count)
            ' The search reports through myCallback. The delegate is built on each call and handed
            ' over in the CALLBACK_INFO_0 passed with the search.
            Dim delegado As NBioAPI.IndexSearch.INDEXSEARCH_CALLBACK = New NBioAPI.IndexSearch.INDEXSEARCH_CALLBACK(AddressOf myCallback)
            object1.CallBackFunction = delegado
            ' The capture result in ret is replaced by the search result, so the test below sees a
            ' failure from either step.
            If ret = 0 Then ret = m_IndexSearch.IdentifyData(m_FIR2, 5, m_Data, object1)
            valor1 = ret.ToString


            If CInt(valor1) <> 0 Then
                UserID = ""
            Else
                ' The matched ID becomes text here. For example, 12345 gives "12345", which the
                ' Right call below cuts to "2345".
                UserID = m_Data.ID.ToString
            End If
        Else
            UserID = NSDK.NDSK_IdentifyUser2(sUserFIR, 5)

        End If

        If UserID <> "" Then
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            ' Both matching paths are trimmed the same way, so the ID sent to the database and to
            ' Syltek is at most four characters.
            UserID = Microsoft.VisualBasic.Right(UserID, 4)

            textcompro.Text = UserID
            ' textcompro, textcompro2 and the terminal 2 fields are set before the query runs, so
            ' a failed query leaves the new ID in them.
            id_usu_term2 = UserID
            resultado = UserID

            Dim dbReader As IDataReader = Nothing
            Dim dbCommand As MySqlCommand = New MySqlCommand

            dbCommand.Connection = dbCon
            dbCommand.CommandText = "SELECT * FROM usuarios where id = @id;"
            dbCommand.Parameters.AddWithValue("@id", UserID)

            dbCommand.CommandType = CommandType.Text


            Try
                dbReader = dbCommand.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' As in the kiosk function, a failed query returns Nothing and skips both the
                ' Syltek check and CodeSearch2.
                Exit Function
            End Try

            nom_usu_term2 = ""
            textcompro2.Text = ""
            Do While dbReader.Read
                textcompro2.Text = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))

                nom_usu_term2 = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))
            Loop
            dbReader = Nothing
            dbCon.Close()

            ' The empty Then branch means any value other than "1" skips the web check. Control
            ' then continues to CodeSearch2 like the other terminals.
            If My.Settings.sist_web_link <> "1" Then
            Else
                ' The outcome of this block depends only on recibido. Only WebException is
                ' caught below, and any other exception leaves the function.
                Dim webClient As New System.Net.WebClient()
                Dim id_w_t As String
                Dim recibido As String
                Select Case My.Settings.tipo_sist_web_link
                    Case "Syltek"
                        ' A non-empty entry at index 2 of id_w_t_web_link_array overrides the
                        ' default Syltek terminal id, which is the local number "2".
                        If Not id_w_t_web_link_array(2) = "" Then
                            id_w_t = id_w_t_web_link_array(2)
                        Else
                            id_w_t = "2"
                        End If

                        Try
                            ' The query is appended directly to ruta_web_link, so that setting has
                            ' to end where "validateterminal" can follow. ID "0123" with id_w_t
                            ' "2" adds validateterminal?cardCode=0123&idTerminal=2.
                            Dim requestURL As New System.Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & UserID & "&idTerminal=" & id_w_t)
                            insertar_notificacion("Syltek - Consulta: " & requestURL.ToString, "0")
                            Dim peticion As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(requestURL), System.Net.HttpWebRequest)

                            ' The body is read unless the response declares a zero length. A
                            ' response without a declared length reports -1 and is read too.
                            Using respuesta As System.Net.WebResponse = peticion.GetResponse()
                                If respuesta.ContentLength <> 0 Then
                                    Dim streamToReadFrom As New System.IO.StreamReader(respuesta.GetResponseStream())
                                    recibido = streamToReadFrom.ReadToEnd
                                    streamToReadFrom.Close()
                                End If
                            End Using

                            ' The full body is logged before it is cut down to one character.
                            insertar_notificacion("Syltek - " & recibido, "0")

                            ' Only the first character decides access. A body starting with "1"
                            ' grants it, and any other first character denies it.
                            recibido = Microsoft.VisualBasic.Mid(recibido, 1, 1)

                        Catch ex As System.Net.WebException
                            insertar_notificacion("Syltek - Error: " & ex.ToString, "0")
                        End Try

                End Select

                Dim nRet As Byte
                ' recibido stays Nothing when the type is not Syltek, when the body is declared
                ' empty, or when GetResponse throws a WebException. VB compares Nothing as an
                ' empty string, so each of these cases takes the denial branch.
                If recibido = "1" Then

                    ' The relay number in rp2 is one-based in the box and is passed zero-based,
                    ' and segaper2 is multiplied by ten. For example, rp2 "1" and segaper2 "3"
                    ' give ActivateRelay(0, 30). Val reads an empty or non-numeric box as 0.
                    nRet = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)

                    Dim stringcliente As String
                    Dim stringacceso As String
                    stringcliente = KimLib01.StringLen20(nom_usu_term2)
                    ' The status literal is already exactly 20 characters. Both parts go through
                    ' StringLen20 and are joined with the name first.
                    stringacceso = KimLib01.StringLen20("  ACCESO PERMITIDO  ")


                    nRet = KBIOMAXctl2.ActivateDigitalOutput(03, 5)
                    nRet = KBIOMAXctl2.WriteDisplay(stringcliente + stringacceso)
                    insertar_notificacion("Syltek - Acceso Permitido", "0")
                Else

                    ' The denial literal is 20 characters long, so the name starts at character
                    ' 21. The name is empty when no usuarios row matched the ID.
                    nRet = KBIOMAXctl2.WriteDisplay2("   ACCESO DENEGADO  " & nom_usu_term2, 35, 2)
                    insertar_notificacion("Syltek - Acceso Denegado", "0")
                End If

                ' Every web-link path leaves here, whether access was granted or denied. The
                ' caller therefore gets Nothing, and CodeSearch2 is not called.
                Exit Function
            End If
        Else
            ' A fingerprint that matches nobody never reaches Syltek, even when the web link is
            ' on. It goes straight to "----" and CodeSearch2.
            textcompro.Text = "----"
            id_usu_term2 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term2 = "Desconocido"
        End If

        If id_usu_term2 <> "----" Then
            UserIdentify2 = resultado
        Else
            UserIdentify2 = "----"

        End If
        ' Reached only without the web link, or when no fingerprint matched.
        CodeSearch2(id_usu_term2, nom_usu_term2)

    End Function

    ''' <summary>
    ''' Terminal 6 copy of the terminal 2 flow, without the live-capture option. Matching always
    ''' uses the NSDK routine for terminal 6, and the Syltek check uses index 6, the rp6 and
    ''' segaper6 boxes and KBIOMAXctl6.
    ''' </summary>
    Public Function UserIdentify6(ByVal sUserFIR As String) As String

        Dim resultado As String = ""
        Dim UserID As String
        UserID = NSDK.NDSK_IdentifyUser6(sUserFIR, 5)

        If UserID <> "" Then
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            ' The same four-character trim as the other terminals: "000456" becomes "0456".
            UserID = Microsoft.VisualBasic.Right(UserID, 4)

            textcompro.Text = UserID
            id_usu_term6 = UserID
            resultado = UserID

            Dim dbReader As IDataReader = Nothing
            Dim dbCommand As MySqlCommand = New MySqlCommand

            dbCommand.Connection = dbCon
            dbCommand.CommandText = "SELECT * FROM usuarios where id = @id;"
            dbCommand.Parameters.AddWithValue("@id", UserID)

            dbCommand.CommandType = CommandType.Text


            Try

                dbReader = dbCommand.ExecuteReader()

            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' A failed query returns Nothing and skips both the web check and CodeSearch6.
                Exit Function
            End Try

            nom_usu_term6 = ""
            textcompro2.Text = ""
            Do While dbReader.Read
                textcompro2.Text = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))

                nom_usu_term6 = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))
            Loop
            dbReader = Nothing
            dbCon.Close()

            ' Any value other than "1" falls through to the shared result assignment and
            ' CodeSearch6.
            If My.Settings.sist_web_link <> "1" Then
            Else
                Dim webClient As New System.Net.WebClient()
                Dim id_w_t As String
                Dim recibido As String
                Select Case My.Settings.tipo_sist_web_link
                    Case "Syltek"
                        ' The default Syltek terminal id is "6" when the configured entry at index
                        ' 6 is empty.
                        If Not id_w_t_web_link_array(6) = "" Then
                            id_w_t = id_w_t_web_link_array(6)
                        Else
                            id_w_t = "6"
                        End If
                        Try
                            Dim requestURL As New System.Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & UserID & "&idTerminal=" & id_w_t)
                            insertar_notificacion("Syltek - Consulta: " & requestURL.ToString, "0")
                            Dim peticion As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(requestURL), System.Net.HttpWebRequest)

                            Using respuesta As System.Net.WebResponse = peticion.GetResponse()
                                If respuesta.ContentLength <> 0 Then
                                    Dim streamToReadFrom As New System.IO.StreamReader(respuesta.GetResponseStream())
                                    recibido = streamToReadFrom.ReadToEnd
                                    streamToReadFrom.Close()

                                End If
                            End Using

                            insertar_notificacion("Syltek - " & recibido, "0")

                            ' Only the first character of the logged body is kept for the decision
                            ' below.
                            recibido = Microsoft.VisualBasic.Mid(recibido, 1, 1)

                        Catch ex As System.Net.WebException
                            insertar_notificacion("Syltek - Error: " & ex.ToString, "0")
                        End Try

                End Select

                Dim nRet As Byte
                ' A missing, empty or non-Syltek answer leaves recibido unequal to "1" and denies
                ' access.
                If recibido = "1" Then

                    ' rp6 "2" and segaper6 "5" give ActivateRelay(1, 50). The box value is
                    ' one-based and the call is zero-based.
                    nRet = KBIOMAXctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)

                    Dim stringcliente As String
                    Dim stringacceso As String
                    stringcliente = KimLib01.StringLen20(nom_usu_term6)
                    stringacceso = KimLib01.StringLen20("  ACCESO PERMITIDO  ")


                    nRet = KBIOMAXctl6.ActivateDigitalOutput(03, 5)
                    nRet = KBIOMAXctl6.WriteDisplay(stringcliente + stringacceso)
                    insertar_notificacion("Syltek - Acceso Permitido", "0")
                Else

                    ' The 20-character denial literal comes first, followed by the looked-up name,
                    ' which is empty if no row matched.
                    nRet = KBIOMAXctl6.WriteDisplay2("   ACCESO DENEGADO  " & nom_usu_term6, 35, 2)
                    insertar_notificacion("Syltek - Acceso Denegado", "0")
                End If

                ' Granted or denied, the function returns Nothing here and CodeSearch6 is not
                ' called.
                Exit Function
            End If

        Else
            textcompro.Text = "----"
            id_usu_term6 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term6 = "Desconocido"
        End If

        If id_usu_term6 <> "----" Then
            UserIdentify6 = resultado
        Else
            UserIdentify6 = "----"

        End If
        ' Reached only without the web link or when no fingerprint matched.
        CodeSearch6(id_usu_term6, nom_usu_term6)

    End Function

    ''' <summary>
    ''' Kiosk flow for terminal 7, using the NSDK routine for terminal 7. There is no web check, so
    ''' every path except a failed query ends in CodeSearch7.
    ''' </summary>
    Public Function UserIdentify7(ByVal sUserFIR As String) As String

        Dim resultado As String = ""
        Dim UserID As String
        UserID = NSDK.NDSK_IdentifyUser7(sUserFIR, 5)
        If UserID <> "" Then
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            UserID = Microsoft.VisualBasic.Right(UserID, 4)

            textcompro.Text = UserID
            id_usu_term7 = UserID
            resultado = UserID

            Dim dbReader As IDataReader = Nothing
            Dim dbCommand As MySqlCommand = New MySqlCommand

            dbCommand.Connection = dbCon
            dbCommand.CommandText = "SELECT * FROM usuarios where id = @id;"
            dbCommand.Parameters.AddWithValue("@id", UserID)

            dbCommand.CommandType = CommandType.Text


            Try
                dbReader = dbCommand.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' Returns Nothing without calling CodeSearch7, and dbCon stays open for the next
                ' call to close.
                Exit Function
            End Try

            nom_usu_term7 = ""
            textcompro2.Text = ""
            Do While dbReader.Read
                textcompro2.Text = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))

                nom_usu_term7 = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))
            Loop
            dbReader = Nothing
            dbCon.Close()
        Else
            ' No match sets the shared boxes and the terminal 7 fields to the unknown markers.
            textcompro.Text = "----"
            id_usu_term7 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term7 = "Desconocido"
        End If

        If id_usu_term7 <> "----" Then
            UserIdentify7 = resultado
        Else
            UserIdentify7 = "----"

        End If
        ' Receives either the four-character ID and name, or "----" and "Desconocido".
        CodeSearch7(id_usu_term7, nom_usu_term7)

    End Function

    ''' <summary>
    ''' Kiosk flow for terminal 8, matched through the NSDK routine for terminal 8, with the result
    ''' always passed to CodeSearch8 unless the query fails.
    ''' </summary>
    Public Function UserIdentify8(ByVal sUserFIR As String) As String

        Dim resultado As String = ""
        Dim UserID As String
        UserID = NSDK.NDSK_IdentifyUser8(sUserFIR, 5)
        If UserID <> "" Then
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            UserID = Microsoft.VisualBasic.Right(UserID, 4)

            textcompro.Text = UserID
            id_usu_term8 = UserID
            resultado = UserID

            Dim dbReader As IDataReader = Nothing
            Dim dbCommand As MySqlCommand = New MySqlCommand

            dbCommand.Connection = dbCon
            dbCommand.CommandText = "SELECT * FROM usuarios where id = @id;"
            dbCommand.Parameters.AddWithValue("@id", UserID)

            dbCommand.CommandType = CommandType.Text


            Try
                dbReader = dbCommand.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' A failed query returns Nothing and leaves CodeSearch8 uncalled.
                Exit Function
            End Try

            nom_usu_term8 = ""
            textcompro2.Text = ""
            Do While dbReader.Read
                textcompro2.Text = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))

                nom_usu_term8 = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))
            Loop
            dbReader = Nothing
            dbCon.Close()
        Else
            ' On no match, resultado stays empty and the function returns "----".
            textcompro.Text = "----"
            id_usu_term8 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term8 = "Desconocido"
        End If

        If id_usu_term8 <> "----" Then
            UserIdentify8 = resultado
        Else
            UserIdentify8 = "----"

        End If
        CodeSearch8(id_usu_term8, nom_usu_term8)

    End Function

    ''' <summary>
    ''' Kiosk flow for terminal 9, reading and writing the terminal 9 fields and finishing in
    ''' CodeSearch9 unless the query fails.
    ''' </summary>
    Public Function UserIdentify9(ByVal sUserFIR As String) As String

        Dim resultado As String = ""
        Dim UserID As String
        UserID = NSDK.NDSK_IdentifyUser9(sUserFIR, 5)
        If UserID <> "" Then
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            ' For example, "9876543" is cut to "6543" before the query.
            UserID = Microsoft.VisualBasic.Right(UserID, 4)

            textcompro.Text = UserID
            id_usu_term9 = UserID
            resultado = UserID

            Dim dbReader As IDataReader = Nothing
            Dim dbCommand As MySqlCommand = New MySqlCommand

            dbCommand.Connection = dbCon
            dbCommand.CommandText = "SELECT * FROM usuarios where id = @id;"
            dbCommand.Parameters.AddWithValue("@id", UserID)

            dbCommand.CommandType = CommandType.Text


            Try
                dbReader = dbCommand.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' A failed query returns Nothing, and CodeSearch9 is skipped.
                Exit Function
            End Try

            nom_usu_term9 = ""
            textcompro2.Text = ""
            Do While dbReader.Read
                textcompro2.Text = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))

                nom_usu_term9 = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))
            Loop
            dbReader = Nothing
            dbCon.Close()
        Else
            textcompro.Text = "----"
            id_usu_term9 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term9 = "Desconocido"
        End If

        If id_usu_term9 <> "----" Then
            UserIdentify9 = resultado
        Else
            UserIdentify9 = "----"

        End If
        ' Runs for both a match and no match.
        CodeSearch9(id_usu_term9, nom_usu_term9)

    End Function

    ''' <summary>
    ''' Kiosk flow for terminal 10, matched through the NSDK routine for terminal 10 and finished in
    ''' CodeSearch10 unless the query fails.
    ''' </summary>
    Public Function UserIdentify10(ByVal sUserFIR As String) As String

        Dim resultado As String = ""
        Dim UserID As String
        UserID = NSDK.NDSK_IdentifyUser10(sUserFIR, 5)
        If UserID <> "" Then
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            UserID = Microsoft.VisualBasic.Right(UserID, 4)

            textcompro.Text = UserID
            id_usu_term10 = UserID
            resultado = UserID

            Dim dbReader As IDataReader = Nothing
            Dim dbCommand As MySqlCommand = New MySqlCommand

            dbCommand.Connection = dbCon
            dbCommand.CommandText = "SELECT * FROM usuarios where id = @id;"
            dbCommand.Parameters.AddWithValue("@id", UserID)

            dbCommand.CommandType = CommandType.Text


            Try
                dbReader = dbCommand.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' A failed query returns Nothing, and CodeSearch10 is skipped.
                Exit Function
            End Try

            nom_usu_term10 = ""
            textcompro2.Text = ""
            Do While dbReader.Read
                textcompro2.Text = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))

                nom_usu_term10 = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))
            Loop
            dbReader = Nothing
            dbCon.Close()
        Else
            ' On no match, the shared boxes and the terminal 10 fields get "----" and
            ' "Desconocido".
            textcompro.Text = "----"
            id_usu_term10 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term10 = "Desconocido"
        End If

        If id_usu_term10 <> "----" Then
            UserIdentify10 = resultado
        Else
            UserIdentify10 = "----"

        End If
        CodeSearch10(id_usu_term10, nom_usu_term10)

    End Function

    ''' <summary>
    ''' Kiosk flow for terminal 13, using the terminal 13 fields and ending in CodeSearch13 unless
    ''' the query fails.
    ''' </summary>
    Public Function UserIdentify13(ByVal sUserFIR As String) As String

        Dim resultado As String = ""
        Dim UserID As String
        UserID = NSDK.NDSK_IdentifyUser13(sUserFIR, 5)
        If UserID <> "" Then
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            UserID = Microsoft.VisualBasic.Right(UserID, 4)

            textcompro.Text = UserID
            id_usu_term13 = UserID
            resultado = UserID

            Dim dbReader As IDataReader = Nothing
            Dim dbCommand As MySqlCommand = New MySqlCommand

            dbCommand.Connection = dbCon
            dbCommand.CommandText = "SELECT * FROM usuarios where id = @id;"
            dbCommand.Parameters.AddWithValue("@id", UserID)

            dbCommand.CommandType = CommandType.Text


            Try
                dbReader = dbCommand.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' A failed query returns Nothing, and CodeSearch13 is skipped.
                Exit Function
            End Try

            nom_usu_term13 = ""
            textcompro2.Text = ""
            Do While dbReader.Read
                textcompro2.Text = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))

                nom_usu_term13 = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))
            Loop
            dbReader = Nothing
            dbCon.Close()
        Else
            textcompro.Text = "----"
            id_usu_term13 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term13 = "Desconocido"
        End If

        If id_usu_term13 <> "----" Then
            UserIdentify13 = resultado
        Else
            UserIdentify13 = "----"

        End If
        ' Receives the same ID and name the function just stored in the terminal 13 fields.
        CodeSearch13(id_usu_term13, nom_usu_term13)

    End Function

    ''' <summary>
    ''' Kiosk flow for terminal 14, matched through the NSDK routine for terminal 14 and finished in
    ''' CodeSearch14 unless the query fails.
    ''' </summary>
    Public Function UserIdentify14(ByVal sUserFIR As String) As String

        Dim resultado As String = ""
        Dim UserID As String
        UserID = NSDK.NDSK_IdentifyUser14(sUserFIR, 5)
        If UserID <> "" Then
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            UserID = Microsoft.VisualBasic.Right(UserID, 4)

            textcompro.Text = UserID
            id_usu_term14 = UserID
            resultado = UserID

            Dim dbReader As IDataReader = Nothing
            Dim dbCommand As MySqlCommand = New MySqlCommand

            dbCommand.Connection = dbCon
            dbCommand.CommandText = "SELECT * FROM usuarios where id = @id;"
            dbCommand.Parameters.AddWithValue("@id", UserID)

            dbCommand.CommandType = CommandType.Text


            Try
                dbReader = dbCommand.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' A failed query returns Nothing, and CodeSearch14 is skipped.
                Exit Function
            End Try

            nom_usu_term14 = ""
            textcompro2.Text = ""
            Do While dbReader.Read
                textcompro2.Text = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))

                nom_usu_term14 = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))
            Loop
            dbReader = Nothing
            dbCon.Close()
        Else
            ' On no match, resultado stays empty, so the function returns "----".
            textcompro.Text = "----"
            id_usu_term14 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term14 = "Desconocido"
        End If

        If id_usu_term14 <> "----" Then
            UserIdentify14 = resultado
        Else
            UserIdentify14 = "----"

        End If
        ' Runs for both a match and no match, with the values just stored for terminal 14.
        CodeSearch14(id_usu_term14, nom_usu_term14)

    End Function
#End Region

End Class
