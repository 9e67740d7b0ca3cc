' Looks up the user behind a reading taken at one of several terminals. Each UserIdentify function
' passes sUserFIR to its own NSDK identify call and keeps the last four characters of the returned
' code as the user id. It then looks that id up in the MySQL usuarios table through the shared
' dbCon connection. The id and the "nombre apellidos" text go to textcompro and textcompro2, and
' into per-terminal fields that feed the matching CodeSearch call; an empty code gives "----" and
' "Desconocido" instead. For terminals 3, 4 and 5, when My.Settings.sist_web_link is "1", the id
' is checked against a Syltek validateterminal web endpoint instead, and the answer drives that
' terminal's KBIOMAX relay and display before the function returns without calling CodeSearch.
Imports NITGEN.SDK.NBioBSP
Imports Microsoft.VisualBasic
Imports System.Web
imports system.web.mail
Imports System.Net.Mail
Imports System.Data
Imports System.Runtime.InteropServices
Imports System.DirectoryServices
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Threading.Thread
Imports VelveNor.KimLib01
Imports VelveNor.CodeSearch
Imports VelveNor.ZkemkeeperLib
Imports VelveNor.sdsd
Imports MySql.Data.MySqlClient


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Public nom_usu_term1 As String

#Region "Comprobaciones de Terminales"


    ''' <summary>
    ''' Each terminal keeps its own last id and name pair, written only by its UserIdentify function
    ''' and passed to its CodeSearch call. So terminals do not overwrite each other's result, unlike
    ''' textcompro and textcompro2, which all terminals share and which show whichever
    ''' identification ran last.
    ''' </summary>
    Dim nom_usu_term3 As String
    Dim id_usu_term3 As String
    Dim nom_usu_term4 As String
    Dim id_usu_term4 As String
    Dim nom_usu_term5 As String
    Dim id_usu_term5 As String
    Dim nom_usu_term12 As String
    Dim id_usu_term12 As String
    Dim nom_usu_term15 As String
    Dim id_usu_term15 As String


#Region "User Identification Functions"

    'Dentro de la función se invoca a
    'encapsula el acceso a la base de datos
    Public Function UserIdentify15(ByVal sUserFIR As String) As String
        ' Returns the four-character id when NDSK_IdentifyUser15 yields a code, and "----" when it
        ' yields an empty one. If the query throws, the error is logged and the function ends
        ' returning Nothing, because its result was never assigned.
        Dim szUserID As String = ""
        Dim code As String = ""

        'FUNCION DE IDENTIFICACION
        'primero obtenemos el id que identifica al usuario
        'Truncamos el numero que nos proporciona el lector a los útimos 4 dígitos para que concuerden con el número de usuario de la bd.
        code = NSDK.NDSK_IdentifyUser15(sUserFIR, 5)


        If code <> "" Then

            Dim dataReader As MySqlDataReader
            ' Closing first means Open always starts from a closed connection. This also recovers
            ' from an earlier call that exited on a query error before reaching its own Close.
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            'abrimos la conexion a la bd
            dbCon.Open()


            Dim cad As String
            cad = code
            ' A code of "000012345" gives the id "2345". A code shorter than four characters is
            ' kept whole, since Right does not pad.
            cad = Microsoft.VisualBasic.Right(code, 4)
            textcompro.Text = cad
            id_usu_term15 = cad
            code = cad
            szUserID = code

            Dim comando As New MySqlCommand()
            'conectar
            comando.Connection = dbCon


            'Consulta que obtiene los datos del usuario
            comando.CommandText = "SELECT * FROM usuarios where id = @id;"
            ' The id is bound as a parameter value rather than spliced into the SQL text.
            comando.Parameters.AddWithValue("@id", cad)
            comando.CommandType = CommandType.Text
            Try
                dataReader = comando.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' Exiting here skips both the return assignment and CodeSearch15, and leaves dbCon
                ' open until the next identification closes it.
                Exit Function
            End Try
            ' If several rows match, the last row's name wins. If none match, nom_usu_term15 and
            ' the name box are empty while the new id is shown.
            nom_usu_term15 = ""
            textcompro2.Text = ""
            While dataReader.Read()
                textcompro2.Text = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
                nom_usu_term15 = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
            End While

            dataReader = Nothing
            dbCon.Close()

        Else
            ' An empty code means the identify call found no match. The "----" marker set here is
            ' what the return test below checks.
            textcompro.Text = "----"
            id_usu_term15 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term15 = "Desconocido"

        End If


        ' Szuserid is the same local as szUserID, because VB names are case-insensitive. It holds
        ' the four-character id.
        If id_usu_term15 <> "----" Then
            UserIdentify15 = Szuserid


        Else
            UserIdentify15 = "----"

        End If

        ' CodeSearch15 is reached in both outcomes, so it can receive "----" and "Desconocido" as
        ' well as a real id and name. A name left empty by a lookup with no rows is passed on as
        ' it is.
        CodeSearch15(id_usu_term15, nom_usu_term15)

    End Function

    'Dentro de la función se invoca a
    'encapsula el acceso a la base de datos
    Public Function UserIdentify12(ByVal sUserFIR As String) As String
        ' Same lookup as UserIdentify15, but using terminal 12's identify call, fields and
        ' CodeSearch12.
        Dim szUserID As String = ""
        Dim code As String = ""

        'FUNCION DE IDENTIFICACION
        'primero obtenemos el id que identifica al usuario
        'Truncamos el numero que nos proporciona el lector a los útimos 4 dígitos para que concuerden con el número de usuario de la bd.
        code = NSDK.NDSK_IdentifyUser12(sUserFIR, 5)


        If code <> "" Then

            Dim dataReader As MySqlDataReader
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            'abrimos la conexion a la bd
            dbCon.Open()


            Dim cad As String
            cad = code
            ' Only these four characters reach the query and the return value; the rest of the
            ' identify result is dropped.
            cad = Microsoft.VisualBasic.Right(code, 4)
            textcompro.Text = cad
            id_usu_term12 = cad
            code = cad
            szUserID = code

            Dim comando As New MySqlCommand()
            'conectar
            comando.Connection = dbCon


            'Consulta que obtiene los datos del usuario
            comando.CommandText = "SELECT * FROM usuarios where id = @id;"
            comando.Parameters.AddWithValue("@id", cad)
            comando.CommandType = CommandType.Text
            Try
                dataReader = comando.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' A failed query returns Nothing and bypasses CodeSearch12, so callers must not
                ' assume a "----" or id result.
                Exit Function
            End Try
            ' If several rows match, the last name wins. If none match, nom_usu_term12 and
            ' the name box are empty.
            nom_usu_term12 = ""
            textcompro2.Text = ""
            While dataReader.Read()
                textcompro2.Text = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
                nom_usu_term12 = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
            End While

            dataReader = Nothing
            dbCon.Close()

        Else
            textcompro.Text = "----"
            id_usu_term12 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term12 = "Desconocido"

        End If


        ' The id field, not the local, decides the result, and it was set to either the trimmed
        ' code or "----" above.
        If id_usu_term12 <> "----" Then
            UserIdentify12 = Szuserid


        Else
            UserIdentify12 = "----"

        End If

        CodeSearch12(id_usu_term12, nom_usu_term12)


    End Function

    'Dentro de la función se invoca a
    'encapsula el acceso a la base de datos
    Public Function UserIdentify11(ByVal sUserFIR As String) As String
        ' Terminal 11 version of the same lookup. Its id and name fields are the ones handed to
        ' CodeSearch11 at the end.
        Dim szUserID As String = ""
        Dim code As String = ""

        'FUNCION DE IDENTIFICACION
        'primero obtenemos el id que identifica al usuario
        'Truncamos el numero que nos proporciona el lector a los útimos 4 dígitos para que concuerden con el número de usuario de la bd.
        code = NSDK.NDSK_IdentifyUser11(sUserFIR, 5)


        If code <> "" Then

            Dim dataReader As MySqlDataReader
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            'abrimos la conexion a la bd
            dbCon.Open()


            Dim cad As String
            cad = code
            ' For a code such as "77001234", id_usu_term11 becomes "1234".
            cad = Microsoft.VisualBasic.Right(code, 4)
            textcompro.Text = cad
            id_usu_term11 = cad
            code = cad
            szUserID = code

            Dim comando As New MySqlCommand()
            'conectar
            comando.Connection = dbCon


            'Consulta que obtiene los datos del usuario
            comando.CommandText = "SELECT * FROM usuarios where id = @id;"
            comando.Parameters.AddWithValue("@id", cad)
            comando.CommandType = CommandType.Text
            Try
                dataReader = comando.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Exit Function
            End Try
            ' If several rows match, the last name wins. If none match, nom_usu_term11 and
            ' the name box are empty.
            nom_usu_term11 = ""
            textcompro2.Text = ""
            While dataReader.Read()
                textcompro2.Text = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
                nom_usu_term11 = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
            End While

            dataReader = Nothing
            dbCon.Close()

        Else
            textcompro.Text = "----"
            id_usu_term11 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term11 = "Desconocido"

        End If


        ' A found id returns szUserID, which equals id_usu_term11 at this point; otherwise "----".
        If id_usu_term11 <> "----" Then
            UserIdentify11 = Szuserid


        Else
            UserIdentify11 = "----"

        End If

        CodeSearch11(id_usu_term11, nom_usu_term11)

    End Function

    Public Function UserIdentify3(ByVal sUserFIR As String) As String
        ' Same lookup as UserIdentify15. When sist_web_link is "1", an extra Syltek check also
        ' runs, and it replaces the return value and the CodeSearch3 step.
        Dim szUserID As String = ""
        Dim code As String = ""

        'FUNCION DE IDENTIFICACION
        'primero obtenemos el id que identifica al usuario
        code = NSDK.NDSK_IdentifyUser3(sUserFIR, 5)

        If code <> "" Then

            Dim dataReader As MySqlDataReader
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            'abrimos la conexion a la bd
            dbCon.Open()


            Dim cad As String
            cad = code
            cad = Microsoft.VisualBasic.Right(code, 4)
            textcompro.Text = cad
            id_usu_term3 = cad
            code = cad
            szUserID = code

            Dim comando As New MySqlCommand()
            'conectar
            comando.Connection = dbCon


            'Consulta que obtiene los datos del usuario
            comando.CommandText = "SELECT * FROM usuarios where id = @id"
            comando.Parameters.AddWithValue("@id", cad)
            comando.CommandType = CommandType.Text
            Try
                dataReader = comando.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Exit Function
            End Try
            nom_usu_term3 = ""
            textcompro2.Text = ""
            While dataReader.Read()
                textcompro2.Text = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
                nom_usu_term3 = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
            End While

            dataReader = Nothing
            dbCon.Close()


            ' Any sist_web_link value other than "1" takes the empty branch and continues to the
            ' normal return and CodeSearch3.
            If My.Settings.sist_web_link <> "1" Then

            Else
                Dim recibodatos As New System.Net.WebClient
                Dim id_w_t As String
                ' recibido stays Nothing unless the request below returns a body. Any value other
                ' than "1" leads to denial, so a tipo_sist_web_link other than "Syltek", a
                ' WebException or an empty body all deny access.
                Dim recibido As String

                If My.Settings.tipo_sist_web_link = "Syltek" Then
                    ' Terminal 3 falls back to idTerminal "3".
                    If id_w_t_web_link_array(3) <> "" Then
                        id_w_t = id_w_t_web_link_array(3)
                    Else
                        id_w_t = "3"
                    End If
                    Try
                        ' code now holds the trimmed id. For id "2345" on terminal 3 with no
                        ' configured mapping, the URI is ruta_web_link followed by
                        ' validateterminal?cardCode=2345&idTerminal=3.
                        Dim datos As New System.Uri(My.Settings.ruta_web_link + "validateterminal?cardCode=" + code + "&idTerminal=" + id_w_t)


                        insertar_notificacion("Syltek - Consulta: " & datos.ToString, "0")
                        Dim peticion As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(datos), System.Net.HttpWebRequest)
                        Using respuesta As System.Net.WebResponse = peticion.GetResponse()
                            ' ContentLength is -1 when the server sends no length, so the body is
                            ' still read then. Only an explicit zero length skips reading.
                            If respuesta.ContentLength <> 0 Then
                                Dim Stread As New System.IO.StreamReader( _
                                            respuesta.GetResponseStream)
                                recibido = Stread.ReadToEnd()
                                Stread.Close()
                            End If
                        End Using
                        insertar_notificacion("Syltek - " & recibido, "0")

                        ' Only the first character of the body decides the outcome: a body
                        ' starting with "1" grants access, and any other text denies it.
                        recibido = Mid(recibido, 1, 1)
                    Catch ex As System.Net.WebException

                        insertar_notificacion("Syltek - Error: " & ex.ToString, "0")


                    End Try
                End If

                If recibido = "1" Then
                    Dim resultado3 As Byte
                    ' The relay index is rp3's value minus one, and the second argument is
                    ' segaper3 times ten. With rp3 "1" and segaper3 "3" this calls
                    ' ActivateRelay(0, 30). Non-numeric text makes Val return 0, giving relay -1.
                    resultado3 = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    Dim str1_C1, str2_C1 As String
                    ' The name and the message each go through StringLen20 separately and are
                    ' joined, name first, for a single WriteDisplay call.
                    str1_C1 = KimLib01.StringLen20(nom_usu_term3)
                    str2_C1 = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                    resultado3 = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                    resultado3 = KBIOMAXctl3.WriteDisplay(str1_C1 + str2_C1)

                    insertar_notificacion("Syltek - Acceso Permitido", "0")

                Else
                    Dim resultado3 As Byte
                    ' Denial only writes the message followed by the user's name through
                    ' WriteDisplay2; no relay or digital output is touched.
                    resultado3 = KBIOMAXctl3.WriteDisplay2("   ACCESO DENEGADO  " & nom_usu_term3, 35, 2)
                    insertar_notificacion("Syltek - Acceso Denegado", "0")
                End If

                ' This path never assigns the function result, so it returns Nothing. CodeSearch3
                ' is not called either, so the web answer alone decides access for a found id.
                Exit Function

            End If

        Else
            textcompro.Text = "----"
            id_usu_term3 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term3 = "Desconocido"

        End If


        If id_usu_term3 <> "----" Then
            UserIdentify3 = Szuserid


        Else
            UserIdentify3 = "----"

        End If

        CodeSearch3(id_usu_term3, nom_usu_term3)
    End Function

    Public Function UserIdentify4(ByVal sUserFIR As String) As String
        ' Terminal 4 version of UserIdentify3, using KBIOMAXctl4, rp4, segaper4 and entry 4 of
        ' id_w_t_web_link_array.
        Dim szUserID As String = ""
        Dim code As String = ""

        'FUNCION DE IDENTIFICACION
        'primero obtenemos el id que identifica al usuario
        code = NSDK.NDSK_IdentifyUser4(sUserFIR, 5)

        If code <> "" Then

            Dim dataReader As MySqlDataReader
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            'abrimos la conexion a la bd
            dbCon.Open()


            Dim cad As String
            cad = code
            ' The trimmed id is reused below as the Syltek cardCode, so the endpoint never sees
            ' the full identify result.
            cad = Microsoft.VisualBasic.Right(code, 4)
            textcompro.Text = cad
            id_usu_term4 = cad
            code = cad
            szUserID = code

            Dim comando As New MySqlCommand()
            'conectar
            comando.Connection = dbCon


            'Consulta que obtiene los datos del usuario
            comando.CommandText = "SELECT * FROM usuarios where id = @id"
            comando.Parameters.AddWithValue("@id", cad)
            comando.CommandType = CommandType.Text
            Try
                dataReader = comando.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Exit Function

            End Try
            nom_usu_term4 = ""
            textcompro2.Text = ""
            While dataReader.Read()
                textcompro2.Text = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
                nom_usu_term4 = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
            End While

            dataReader = Nothing
            dbCon.Close()

            If My.Settings.sist_web_link <> "1" Then

            Else
                Dim recibodatos As New System.Net.WebClient
                Dim id_w_t As String
                Dim recibido As String

                If My.Settings.tipo_sist_web_link = "Syltek" Then
                    ' An empty configured entry falls back to "4" as the idTerminal sent to
                    ' Syltek.
                    If id_w_t_web_link_array(4) <> "" Then
                        id_w_t = id_w_t_web_link_array(4)
                    Else
                        id_w_t = "4"
                    End If
                    Try
                        Dim datos As New System.Uri(My.Settings.ruta_web_link + "validateterminal?cardCode=" + code + "&idTerminal=" + id_w_t)


                        insertar_notificacion("Syltek - Consulta: " & datos.ToString, "0")


                        Dim peticion As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(datos), System.Net.HttpWebRequest)
                        Using respuesta As System.Net.WebResponse = peticion.GetResponse()
                            If respuesta.ContentLength <> 0 Then
                                Dim Stread As New System.IO.StreamReader( _
                                            respuesta.GetResponseStream)
                                recibido = Stread.ReadToEnd()
                                Stread.Close()
                            End If
                        End Using
                        insertar_notificacion("Syltek - " & recibido, "0")

                        ' For a body such as "1;OK", recibido becomes "1" and access is granted.
                        recibido = Mid(recibido, 1, 1)
                    Catch ex As System.Net.WebException

                        insertar_notificacion("Syltek - Error: " & ex.ToString, "0")


                    End Try
                End If

                If recibido = "1" Then
                    Dim resultado4 As Byte
                    ' With rp4 "2" and segaper4 "5", this calls ActivateRelay(1, 50) on terminal
                    ' 4's controller.
                    resultado4 = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    Dim str1_C1, str2_C1 As String
                    str1_C1 = KimLib01.StringLen20(nom_usu_term4)
                    str2_C1 = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                    resultado4 = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                    resultado4 = KBIOMAXctl4.WriteDisplay(str1_C1 + str2_C1)

                    insertar_notificacion("Syltek - Acceso Permitido", "0")

                Else
                    Dim resultado As Byte
                    resultado = KBIOMAXctl4.WriteDisplay2("   ACCESO DENEGADO  " & nom_usu_term4, 35, 2)
                    insertar_notificacion("Syltek - Acceso Denegado", "0")
                End If

                ' As on terminal 3, the function returns Nothing here and skips CodeSearch4.
                Exit Function

            End If

        Else
            textcompro.Text = "----"
            id_usu_term4 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term4 = "Desconocido"

        End If

        ' Reached only when web validation is off or no code was found, so this result and
        ' CodeSearch4 belong to the local-database path.
        If id_usu_term4 <> "----" Then
            UserIdentify4 = Szuserid


        Else
            UserIdentify4 = "----"

        End If

        CodeSearch4(id_usu_term4, nom_usu_term4)
    End Function

    Public Function UserIdentify5(ByVal sUserFIR As String) As String
        ' Terminal 5 version of UserIdentify3, but its identify step uses NDSK_IdentifyUser
        ' without a terminal number.
        Dim szUserID As String = ""
        Dim code As String = ""



        code = NSDK.NDSK_IdentifyUser(sUserFIR, 5)


        If code <> "" Then

            Dim dataReader As MySqlDataReader
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            'abrimos la conexion a la bd
            dbCon.Open()


            Dim cad As String
            cad = code
            cad = Microsoft.VisualBasic.Right(code, 4)
            textcompro.Text = cad
            ' szUserID is set before id_usu_term5 here, unlike the other terminals; the order has
            ' no effect, since both take cad.
            szUserID = cad
            id_usu_term5 = cad
            code = cad

            Dim comando As New MySqlCommand()
            'conectar
            comando.Connection = dbCon


            'Consulta que obtiene los datos del usuario

            comando.CommandText = "SELECT * FROM usuarios where id = @id"
            comando.Parameters.AddWithValue("@id", cad)
            comando.CommandType = CommandType.Text
            Try
                dataReader = comando.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Exit Function

            End Try
            nom_usu_term5 = ""
            textcompro2.Text = ""
            While dataReader.Read()
                textcompro2.Text = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
                nom_usu_term5 = dataReader.Item("nombre") & " " & dataReader.Item("apellidos")
            End While

            dataReader = Nothing
            dbCon.Close()

            If My.Settings.sist_web_link <> "1" Then

            Else
                Dim recibodatos As New System.Net.WebClient
                Dim id_w_t As String
                Dim recibido As String

                If My.Settings.tipo_sist_web_link = "Syltek" Then
                    ' Entry 5 of id_w_t_web_link_array maps this terminal to a Syltek idTerminal,
                    ' with "5" used when the entry is empty.
                    If id_w_t_web_link_array(5) <> "" Then
                        id_w_t = id_w_t_web_link_array(5)
                    Else
                        id_w_t = "5"
                    End If
                    Try
                        Dim datos As New System.Uri(My.Settings.ruta_web_link + "validateterminal?cardCode=" + code + "&idTerminal=" + id_w_t)


                        insertar_notificacion("Syltek - Consulta: " & datos.ToString, "0")

                        Dim peticion As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(datos), System.Net.HttpWebRequest)

                        Using respuesta As System.Net.WebResponse = peticion.GetResponse()
                            If respuesta.ContentLength <> 0 Then
                                Dim Stread As New System.IO.StreamReader( _
                                            respuesta.GetResponseStream)
                                recibido = Stread.ReadToEnd()
                                Stread.Close()
                            End If
                        End Using
                        insertar_notificacion("Syltek - " & recibido, "0")

                        recibido = Mid(recibido, 1, 1)
                    Catch ex As System.Net.WebException
                        insertar_notificacion("Syltek - Error: " & ex.ToString, "0")

                    End Try
                End If


                ' A request not made, a failed request or an empty body leaves recibido not equal
                ' to "1", so terminal 5 shows the denial message.
                If recibido = "1" Then
                    Dim resultado5 As Byte
                    ' With rp5 "1" and segaper5 "2", this calls ActivateRelay(0, 20) on
                    ' KBIOMAXctl5.
                    resultado5 = KBIOMAXctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    Dim str1_C1, str2_C1 As String
                    str1_C1 = KimLib01.StringLen20(nom_usu_term5)
                    str2_C1 = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                    resultado5 = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                    resultado5 = KBIOMAXctl5.WriteDisplay(str1_C1 + str2_C1)

                    insertar_notificacion("Syltek - Acceso Permitido", "0")

                Else
                    Dim resultado As Byte
                    resultado = KBIOMAXctl5.WriteDisplay2("   ACCESO DENEGADO  " & nom_usu_term5, 35, 2)
                    insertar_notificacion("Syltek - Acceso Denegado", "0")
                End If

                ' Returns Nothing without calling CodeSearch5, whether access was granted or
                ' denied.
                Exit Function

            End If


        Else
            textcompro.Text = "----"
            id_usu_term5 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term5 = "Desconocido"

        End If

        ' With web validation off, a found id returns szUserID, and an empty identify result
        ' returns "----" after showing "Desconocido".
        If id_usu_term5 <> "----" Then
            UserIdentify5 = Szuserid

        Else
            UserIdentify5 = "----"

        End If

        ' CodeSearch5 gets terminal 5's id and name pair, which the shared text boxes may not
        ' match if another terminal ran since.
        CodeSearch5(id_usu_term5, nom_usu_term5)
    End Function

#End Region
#End Region


End Class
