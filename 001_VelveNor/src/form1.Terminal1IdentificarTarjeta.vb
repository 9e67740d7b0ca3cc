' Looks up a scanned card code in the usuarios table, loads the matching person's details into
' form fields and text boxes, and then lets either a remote web service or the local lookup decide
' what happens next. When the sist_web_link setting is "1", the card code is sent to the
' configured Syltek endpoint. The first character of the reply decides whether a KBIOMAXctl
' controller opens a relay and shows a welcome text or shows a denial, and the function ends
' there. Otherwise a card with no matching row is shown as unknown and handed to ShowNoUser, while
' a match is returned and passed on to CodeSearch and ShowWelcome. Form-level fields such as
' id_usu_term1 and nom_usu_term1 carry the person from the database step to the display steps, so
' the read must come first.
Imports System.IO

Partial Public Class form1
    Inherits Form

#Region "Identificacion por Tarjeta"

    'funcion para reconocer al usuario
    Public Function UserIdentifytarjeta(ByVal sUserFIR As String) As String

        'se pone a vacio la variable para el reconocimiento
        Dim usuario As String = ""
        ' Declared outside the Try so the loop below can use it. It is only assigned when
        ' ExecuteReader succeeds, and a failure leaves the function before the loop is reached.
        Dim reader4 As IDataReader

        'se intenta conectar con la base de datos
        If Not (dbCon4 Is Nothing) Then

            ' Closing first means the Open below starts from a closed connection, because opening
            ' a connection that is already open throws. A connection left open by an earlier call
            ' therefore does not stop this one.
            dbCon4.Close()

        End If

        ' The connection object belongs to the form rather than to this call, and it is closed
        ' again as soon as the rows have been read, before any web request or screen work.
        dbCon4.Open()

        'enviamos la consulta
        'se asocia el comando sql con la conexion establecida
        Dim cmd4 As New MySql.Data.MySqlClient.MySqlCommand
        cmd4.Connection = dbCon4

        ' One query checks both card columns, so a person can be found by either of two cards. All
        ' columns are selected because the loop reads id, Nombre, apellidos, password, Tarjeta2,
        ' departamento and n_socio by name.
        cmd4.CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
        ' The card code is passed as a parameter and used for both comparisons. A Nothing card
        ' code is turned into an empty string first, so the query then matches only rows whose
        ' card columns hold empty strings.
        cmd4.Parameters.AddWithValue("@tarjeta", If(sUserFIR, ""))
        cmd4.CommandType = CommandType.Text

        'se intenta ejecutar
        Try

            ' If the query fails, the error is logged and Exit Function returns Nothing to the
            ' caller, skipping the web check and every screen update.
            reader4 = cmd4.ExecuteReader

        Catch ex As Exception
            ' ex.ToString includes the exception type, message and stack trace, so the log entry
            ' holds the full failure text.
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        'mostramos los datos del usuario
        While reader4.Read


            'ponemos el numero del trabajador
            usuario = reader4("id")

            ' The loop keeps no count. If several rows share the card code, each row overwrites
            ' these fields and the last row read wins. With no rows, usuario stays empty and the
            ' form fields keep whatever an earlier card left in them.
            id_usu_term1 = reader4("id")
            ' The display name is the first name and the surnames joined by one space, e.g. Nombre
            ' "X" and apellidos "Y Z" give "X Y Z". This text goes to the controller display and
            ' to ShowWelcome.
            nom_usu_term1 = reader4("Nombre") & " " & reader4("apellidos")

            'ponemos el numero del trabajador
            textcompro.Text = reader4("id")
            textcompro2.Text = reader4("Nombre") & " " & reader4("apellidos")

            ' Kept in a form-level field alongside the id and name; it is not read again anywhere
            ' in this function.
            pass_usu_term1 = reader4("password")

            ' Each optional column read has its own Try, so a missing column or a value that
            ' cannot become a string replaces only that one field with a fallback instead of
            ' ending the loop. Tarjeta2 falls back to the text "Vale de comida".
            Try

                comida = reader4("Tarjeta2")
            Catch
                comida = "Vale de comida"
            End Try

            ' departamento and n_socio fall back to empty strings, so later code sees "" in
            ' temp_departamento and temp_socio rather than an exception when a row lacks them.
            Try
                temp_departamento = reader4("departamento")
            Catch ex As Exception
                temp_departamento = ""
            End Try

            Try
                temp_socio = reader4("n_socio")
            Catch ex As Exception
                temp_socio = ""
            End Try

            'termina el while principal
        End While

        ' Reading is finished here, so the connection is released before the web request. From
        ' this point the fields set in the loop are the only record of the row.
        reader4 = Nothing
        dbCon4.Close()

        ' With the Then branch empty, any value other than "1" skips ahead to the local decision
        ' further down. The value "1" runs the web block, which always ends with Exit Function.
        If Not My.Settings.sist_web_link = "1" Then

        Else
            Dim clienteWeb As New System.Net.WebClient
            Dim visitLog As String = ""
            Dim flagConsulta As String = ""
            ' rele receives each controller call's return value in turn, and each later call
            ' overwrites the previous one.
            Dim rele As Byte

            ' nom_usu_term1 is a form-level field that the loop sets only on a match. It is
            ' cleared here so that a previous person's name cannot reach the controller display
            ' when this card is not in the local table. The server may still grant access to such
            ' a card.
            If usuario = "" Then
                nom_usu_term1 = ""
            End If

            ' Only "Syltek" is handled. Any other tipo_sist_web_link value sends no request and
            ' leaves visitLog empty, so it always takes the denial branch below.
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"

                    ' puerta picks which parametros box supplies the terminal id sent to the
                    ' service, e.g. puerta "3" reads ParamInput3. A puerta outside "1" to "15"
                    ' leaves flagConsulta empty.
                    Select Case puerta
                        Case "1"
                            flagConsulta = parametros.ParamInput1.Text
                        Case "2"
                            flagConsulta = parametros.ParamInput2.Text
                        Case "3"
                            flagConsulta = parametros.ParamInput3.Text
                        Case "4"
                            flagConsulta = parametros.ParamInput4.Text
                        Case "5"
                            flagConsulta = parametros.ParamInput5.Text
                        Case "6"
                            flagConsulta = parametros.ParamInput6.Text
                        Case "7"
                            flagConsulta = parametros.ParamInput7.Text
                        Case "8"
                            flagConsulta = parametros.ParamInput8.Text
                        Case "9"
                            flagConsulta = parametros.ParamInput9.Text
                        Case "10"
                            flagConsulta = parametros.ParamInput10.Text
                        Case "11"
                            flagConsulta = parametros.ParamInput11.Text
                        Case "12"
                            flagConsulta = parametros.ParamInput12.Text
                        Case "13"
                            flagConsulta = parametros.ParamInput13.Text
                        Case "14"
                            flagConsulta = parametros.ParamInput14.Text
                        Case "15"
                            flagConsulta = parametros.ParamInput15.Text
                    End Select

                    ' An empty or "0" terminal id is replaced with "1", so the request always
                    ' carries a non-empty idTerminal. For example, puerta "20" gives "" above and
                    ' then "1" here.
                    If flagConsulta = "" Or flagConsulta = "0" Then

                        flagConsulta = "1"

                    End If

                    Try

                        ' The setting is joined directly to "validateterminal", so ruta_web_link
                        ' must already end with whatever separator the service path needs. The
                        ' card code is placed in the query string as received. Only WebException
                        ' is caught below, so an address the Uri constructor rejects throws out of
                        ' this function.
                        Dim requestedURL As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & flagConsulta)

                        ' The full request address, card code included, is written to the
                        ' notification log before the request is sent.
                        insertar_notificacion("Syltek - Consulta: " & requestedURL.ToString, "0")
                        ' WebRequest.Create returns an HttpWebRequest for http and https
                        ' addresses, which is what the CType cast expects. GetResponse then sends
                        ' a GET request, the default method.
                        Dim webRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(requestedURL), Net.HttpWebRequest)
                        ' A body is read unless the response reports a zero Content-Length; a
                        ' response without a length header (ContentLength -1) is read too. An empty
                        ' body leaves visitLog empty, which denies access.
                        Using respuesta As System.Net.WebResponse = webRequest.GetResponse()
                            If (respuesta.ContentLength <> 0) Then
                                ' The reader is closed explicitly, while the response itself is
                                ' disposed by the Using block.
                                Dim sr As New StreamReader(respuesta.GetResponseStream())

                                visitLog = sr.ReadToEnd
                                sr.Close()
                            End If
                        End Using
                        ' The whole reply is logged before it is cut down, so the log keeps any
                        ' text after the first character.
                        insertar_notificacion("Syltek - " & visitLog, "0")
                        ' Mid with start 1 and length 1 keeps only the first character, and an
                        ' empty reply stays empty. For example, "1" and "10" both become "1",
                        ' while "0" or "ok" become values that lead to denial.
                        visitLog = Mid(visitLog, 1, 1)
                    Catch e As Net.WebException
                        ' GetResponse raises WebException both for connection failures and for
                        ' non-success HTTP statuses. Either way visitLog keeps its empty value, so
                        ' the card is denied.
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try

            End Select

            ' A grant needs exactly "1" as the first character of the reply. It does not depend on
            ' whether the card was found locally; when no row matched, the name shown is empty.
            If visitLog = "1" Then
                ' puerta picks which relay-number and opening-time boxes are used (rp1/segaper for
                ' door 1, rp2/segaper2 for door 2, and so on), and the door's ipp box (ipp1, ipp2, ...) picks
                ' which of the fifteen KBIOMAXctl controls receives the commands. A puerta value
                ' outside 1 to 4 matches no case, so nothing is activated, yet the grant is still
                ' logged below.
                Select Case puerta
                    Case "1"
                        ' Each door case runs up to fifteen If blocks, one per controller. Because
                        ' they compare one box with different exact strings, at most one block
                        ' matches, and text such as "01" or " 1" matches none. Inside a block the
                        ' calls run in order: relay, then ActivateDigitalOutput(3, 5), then the
                        ' display text.
                        If ipp1.Text = "1" Then

                            ' The relay argument is the rp number minus one, and the opening-time
                            ' box is multiplied by ten. For example, rp1 "2" and segaper "5" send
                            ' ActivateRelay(1, 50). Val reads the leading number and gives 0 for
                            ' empty text, so an empty rp1 sends -1.
                            rele = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            ' The name and the fixed 20-character greeting are each passed through
                            ' StringLen20 and then joined into one display string.
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl1.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        ' Same sequence as above, aimed at KBIOMAXctl2. Between these blocks only
                        ' the controller differs; the door's rp1 and segaper values are reused
                        ' unchanged.
                        If ipp1.Text = "2" Then

                            rele = KBIOMAXctl2.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl2.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp1.Text = "3" Then

                            rele = KBIOMAXctl3.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl3.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp1.Text = "4" Then

                            rele = KBIOMAXctl4.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl4.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp1.Text = "5" Then

                            rele = KBIOMAXctl5.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl5.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp1.Text = "6" Then

                            rele = KBIOMAXctl6.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl6.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp1.Text = "7" Then

                            rele = KBIOMAXctl7.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl7.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp1.Text = "8" Then

                            rele = KBIOMAXctl8.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl8.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp1.Text = "9" Then

                            rele = KBIOMAXctl9.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl9.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl9.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        ' From here on the box is compared with two-digit strings. "10" selects
                        ' KBIOMAXctl10, and the comparison is exact, so "1" never matches these
                        ' blocks.
                        If ipp1.Text = "10" Then

                            rele = KBIOMAXctl10.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl10.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl10.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp1.Text = "11" Then

                            rele = KBIOMAXctl11.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl11.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp1.Text = "12" Then

                            rele = KBIOMAXctl12.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl12.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp1.Text = "13" Then

                            rele = KBIOMAXctl13.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl13.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl13.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp1.Text = "14" Then

                            rele = KBIOMAXctl14.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl14.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        ' This is the last controller checked for door 1. A value above "15"
                        ' leaves every block of this case unmatched, so no relay opens.
                        If ipp1.Text = "15" Then

                            rele = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl15.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                    ' Door 2 repeats the door 1 blocks, using ipp2, rp2 and segaper2.
                    Case "2"
                        ' For door 2, ipp2 picks the controller, so doors can share one controller
                        ' or use different ones. For example, ipp1 and ipp2 both "1" drive
                        ' KBIOMAXctl1 with different relay numbers taken from rp1 and rp2.
                        If ipp2.Text = "1" Then

                            ' For example, rp2 "1" and segaper2 "3" send ActivateRelay(0, 30) to
                            ' KBIOMAXctl1.
                            rele = KBIOMAXctl1.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl1.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp2.Text = "2" Then

                            rele = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl2.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp2.Text = "3" Then

                            rele = KBIOMAXctl3.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl3.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp2.Text = "4" Then

                            rele = KBIOMAXctl4.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl4.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp2.Text = "5" Then

                            rele = KBIOMAXctl5.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl5.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp2.Text = "6" Then

                            rele = KBIOMAXctl6.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl6.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp2.Text = "7" Then

                            rele = KBIOMAXctl7.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl7.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp2.Text = "8" Then

                            rele = KBIOMAXctl8.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            ' These locals carry a 2 suffix but hold the same name and greeting
                            ' texts as in the blocks above. Each If body has its own scope, so the
                            ' names have no effect outside it.
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl8.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp2.Text = "9" Then

                            rele = KBIOMAXctl9.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl9.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl9.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp2.Text = "10" Then

                            rele = KBIOMAXctl10.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl10.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl10.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp2.Text = "11" Then

                            rele = KBIOMAXctl11.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl11.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp2.Text = "12" Then

                            rele = KBIOMAXctl12.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl12.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp2.Text = "13" Then

                            rele = KBIOMAXctl13.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl13.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl13.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp2.Text = "14" Then

                            rele = KBIOMAXctl14.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl14.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp2.Text = "15" Then

                            rele = KBIOMAXctl15.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl15.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                    ' Door 3 uses ipp3 to pick the controller, and rp3 and segaper3 for the relay
                    ' number and opening time.
                    Case "3"
                        If ipp3.Text = "1" Then

                            ' For example, rp3 "4" and segaper3 "2" send ActivateRelay(3, 20) to
                            ' KBIOMAXctl1.
                            rele = KBIOMAXctl1.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl1.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp3.Text = "2" Then

                            rele = KBIOMAXctl2.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl2.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp3.Text = "3" Then

                            rele = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl3.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp3.Text = "4" Then

                            rele = KBIOMAXctl4.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl4.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp3.Text = "5" Then

                            rele = KBIOMAXctl5.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl5.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp3.Text = "6" Then

                            rele = KBIOMAXctl6.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl6.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp3.Text = "7" Then

                            rele = KBIOMAXctl7.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl7.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp3.Text = "8" Then

                            rele = KBIOMAXctl8.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl8.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp3.Text = "9" Then

                            rele = KBIOMAXctl9.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl9.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl9.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp3.Text = "10" Then

                            rele = KBIOMAXctl10.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl10.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl10.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp3.Text = "11" Then

                            rele = KBIOMAXctl11.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl11.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp3.Text = "12" Then

                            rele = KBIOMAXctl12.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl12.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp3.Text = "13" Then

                            rele = KBIOMAXctl13.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl13.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl13.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp3.Text = "14" Then

                            rele = KBIOMAXctl14.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl14.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp3.Text = "15" Then

                            rele = KBIOMAXctl15.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl15.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                    ' Door 4, the last case, uses ipp4, rp4 and segaper4. ParamInput boxes go up
                    ' to 15, so doors 5 to 15 can still query the service with their own terminal
                    ' id.
                    Case "4"
                        If ipp4.Text = "1" Then

                            rele = KBIOMAXctl1.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl1.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp4.Text = "2" Then

                            rele = KBIOMAXctl2.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl2.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp4.Text = "3" Then

                            rele = KBIOMAXctl3.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl3.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp4.Text = "4" Then

                            ' For example, ipp4 "4", rp4 "1" and segaper4 "10" send
                            ' ActivateRelay(0, 100) to KBIOMAXctl4, so a door's number and its
                            ' controller's number may coincide or differ freely.
                            rele = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl4.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp4.Text = "5" Then

                            rele = KBIOMAXctl5.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl5.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp4.Text = "6" Then

                            rele = KBIOMAXctl6.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl6.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp4.Text = "7" Then

                            rele = KBIOMAXctl7.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp As String = StringLen20(nom_usu_term1)
                            Dim display_texto As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl7.WriteDisplay(nom_usu_term1_temp & display_texto)

                        End If

                        If ipp4.Text = "8" Then

                            rele = KBIOMAXctl8.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl8.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp4.Text = "9" Then

                            rele = KBIOMAXctl9.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl9.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl9.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp4.Text = "10" Then

                            rele = KBIOMAXctl10.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl10.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl10.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp4.Text = "11" Then

                            rele = KBIOMAXctl11.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl11.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp4.Text = "12" Then

                            rele = KBIOMAXctl12.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl12.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp4.Text = "13" Then

                            rele = KBIOMAXctl13.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl13.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl13.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        If ipp4.Text = "14" Then

                            rele = KBIOMAXctl14.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl14.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If

                        ' This is the last controller block for door 4. After it, the flow leaves
                        ' the Select and logs the grant.
                        If ipp4.Text = "15" Then

                            rele = KBIOMAXctl15.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            Dim nom_usu_term1_temp2 As String = StringLen20(nom_usu_term1)
                            Dim display_texto2 As String = StringLen20("  ACCESO PERMITIDO  ")
                            rele = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                            rele = KBIOMAXctl15.WriteDisplay(nom_usu_term1_temp2 & display_texto2)

                        End If
                End Select

                ' This is logged on every grant, including when no controller block matched the
                ' door's ipp box or puerta.
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                ' A denial is written to the KBIOMAXctl picked by ipp1, or KBIOMAXctl1 for any other
                ' value. The prefix is exactly 20 characters and the name is appended without
                ' passing through StringLen20.
                Dim texto_denegado As String = "   ACCESO DENEGADO  " & nom_usu_term1
                ' The array order matches the strings searched on the next line, so the string at
                ' index n selects KBIOMAXctl(n+1) in this array.
                Dim terminales() As KNet.BioNet = {KBIOMAXctl1, KBIOMAXctl2, KBIOMAXctl3, KBIOMAXctl4, KBIOMAXctl5, KBIOMAXctl6, KBIOMAXctl7, KBIOMAXctl8, KBIOMAXctl9, KBIOMAXctl10, KBIOMAXctl11, KBIOMAXctl12, KBIOMAXctl13, KBIOMAXctl14, KBIOMAXctl15}
                ' IndexOf does an exact match. For example, ipp1 "3" gives 2 and so picks
                ' KBIOMAXctl3, while "" or "16" give -1.
                Dim iTerminal As Integer = Array.IndexOf({"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"}, ipp1.Text)
                ' Math.Max turns -1 into 0. Only ipp1 is consulted, even when puerta is 2, 3 or 4,
                ' so a denial at those doors appears on door 1's controller. WriteDisplay2 is used
                ' here rather than WriteDisplay, with 35 and 2 passed as given.
                rele = terminales(Math.Max(iTerminal, 0)).WriteDisplay2(texto_denegado, 35, 2)
                ' Both branches end with a notification, so every Syltek decision leaves a log
                ' entry next to the request and reply logged earlier.
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If

            ' The web path always ends here, before UserIdentifytarjeta is assigned, so the caller
            ' receives Nothing whether access was granted or denied. In this mode the unknown-card
            ' and welcome steps below never run.
            Exit Function

        End If
        'end server link syltek



        'comprobamos que haya coincidencia con alguien o no
        If Not usuario = "" Then

        Else

            'se ponen los datos en la pantalla

            textcompro.Text = "----"
            ' This is reached only without the web link and with no matching row. The placeholders
            ' overwrite the text boxes, which would otherwise still show the previous person
            ' because the loop did not run.
            textcompro2.Text = "Desconocido"
            ' The raw card code is copied to ntarjeta and then to the Ntarjeta box of altausuario.
            ntarjeta.Text = sUserFIR
            ' Any exception from filling the altausuario box is swallowed, so the remaining
            ' unknown-card steps still run when that form cannot take the value.
            Try

                altausuario.Ntarjeta.Text = sUserFIR

            Catch ex As Exception

            End Try

            'checamos si existe el numero de tarjeta 

            UPDATE_CONFIGURACION(sUserFIR, 26)

            'configuramos y mostramos un mensaje de error diciendole que el usuario no existe
            ShowNoUser(sUserFIR)

            ' This returns Nothing, the same result the caller gets from a failed query or from
            ' the web path, and CodeSearch and ShowWelcome are skipped.
            Exit Function
        End If

        ' Assigning to the function name sets the return value without leaving the function, so
        ' the id is returned only after CodeSearch and ShowWelcome below have run.
        UserIdentifytarjeta = usuario

        'Mostramos el mensaje de bienvenida en la puerta1
        CodeSearch(id_usu_term1, nom_usu_term1)

        ' ShowWelcome runs last, after CodeSearch has received the id and name from the form
        ' fields set in the reading loop.
        ShowWelcome(nom_usu_term1)

    End Function

#End Region


End Class
