' Checks a user identified at terminal 11 against the usuarios table and then refuses them, shows
' a check result or records the passage. CodeSearch11 loads the user row into shared form fields
' and then applies refusals in a fixed order: inactive account, passed end date and, when the
' act_antipassback setting is "1", the door direction against the user's stored apbdf value, then
' the occupancy limit. Each refusal writes two lines to the KBIOMAXctl11 display, drives the same
' digital output, updates the status bar and sets b2enprocesoa11. An accepted passage sets
' acc_11_ok and passes the user id to anotar_fichaje11.
Imports MySql.Data.MySqlClient
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Dim acc_11_ok As Boolean       'es true cuando se va a conceder, suponemos positivo
    ''' <summary>
    ''' Holds the apbdf value of the last user looked up; "D" blocks a door whose direction is "E"
    ''' and "F" blocks a door whose direction is "S".
    ''' </summary>
    Dim APBDF_11 As String
    ''' <summary>
    ''' Photo bytes of the last user looked up, or Nothing when the imagen column cannot be read
    ''' into a byte array.
    ''' </summary>
    Public imagen_u_t_11() As Byte
    ''' <summary>
    ''' End date plus pases_fuera_fecha days; a value earlier than today's date refuses the user.
    ''' </summary>
    Dim fecha_limite11 As Date

    Dim b2enprocesoa11 As Boolean       'true. cuando esta ocupado no permite un nuevo evento
    ''' <summary>
    ''' Read before recording: "Comprobacion" only shows GroupBox1, and any other value records the
    ''' passage.
    ''' </summary>
    Dim tipo11 As String
    ''' <summary>
    ''' The daily and monthly limits are loaded here but not enforced in this method.
    ''' </summary>
    Dim max_acc_dia_11 As Integer
    Dim max_acc_mes_11 As Integer

    ''' <summary>
    ''' Password column of the last user found; this method stores it but never compares it.
    ''' </summary>
    Dim pass_usu_term11 As String
    ''' <summary>
    ''' Door number as text; "1" to "15" choose which es control's Text gives the door direction.
    ''' </summary>
    Dim puerta11 As String


    ''' <summary>
    ''' Returns True when the passage is accepted. It returns False on a refusal, on a query error,
    ''' or when no row matches xSearch, because the result is then never assigned. The nombre
    ''' argument is not read.
    ''' </summary>
    Private Function CodeSearch11(ByVal xSearch As String, ByVal nombre As String) As Boolean
        ' The marker "----" in id_usu_term11 skips the query entirely, so the function returns
        ' False with only the name set.
        If id_usu_term11 = "----" Then
            nom_usu_term11 = "Usuario No Identificado"

        Else
            ' Closing first means Open always starts from a closed connection, even if an earlier
            ' call left it open.
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim mycmd = New MySqlCommand()
            mycmd.Connection = dbCon
            mycmd.CommandText = "SELECT * FROM usuarios where id = @id"
            mycmd.Parameters.AddWithValue("@id", xSearch)
            mycmd.CommandType = CommandType.Text
            Dim ret As MySqlDataReader

            Try
                ret = mycmd.ExecuteReader()

            Catch ex As Exception
                ' A failed query is logged as a notification with the full exception text and ends
                ' the check as refused.
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()
                Return False
            End Try

            ' Every early Return sits inside this loop, so an accepted passage on the first
            ' matching row ends the function there.
            While ret.Read()

                Try
                    ' A NULL fecha_limite (no end date) becomes Date.MaxValue, so the expiry
                    ' check below never refuses that user.
                    fecha_limite11 = ret("fecha_limite")
                Catch ex As Exception
                    fecha_limite11 = Date.MaxValue
                End Try
                Try
                    imagen_u_t_11 = ret("imagen")
                Catch ex As Exception
                    imagen_u_t_11 = Nothing
                End Try
                Try
                    ' On a missing or null value, the daily and monthly limits are set to 0,
                    ' which means no limit.
                    max_acc_dia_11 = ret("Numero_Accesos_maximos_dia")
                Catch ex As Exception
                    max_acc_dia_11 = 0
                End Try
                Try
                    ' Extends the end date by this many days. For example, a limit ten days in the
                    ' past with pases_fuera_fecha 15 becomes five days ahead, so the user still
                    ' passes. When the limit is Date.MaxValue, adding days fails and the empty
                    ' Catch keeps it unchanged.
                    Dim pases_fuera As Integer = ret("pases_fuera_fecha")
                    fecha_limite11 = fecha_limite11.AddDays(pases_fuera)
                Catch ex As Exception
                End Try
                Try
                    max_acc_mes_11 = ret("Numero_Accesos_maximos_mes")
                Catch ex As Exception
                    max_acc_mes_11 = 0
                End Try


                pass_usu_term11 = ret("password")

                Try
                    ' If the name columns cannot be joined, the result is marked False but
                    ' checking goes on, so a later branch can still set it to True, and
                    ' id_usu_term11 keeps its previous value.
                    textcompro2.Text = ret("nombre") & " " & ret("apellidos")
                    nom_usu_term11 = ret("nombre") & " " & ret("apellidos")
                    id_usu_term11 = xSearch
                Catch ex As Exception
                    CodeSearch11 = False

                End Try
                ' The schedule and fifteen az/hz zone pairs are copied into form-wide fields; this
                ' method reads none of them again.
                nhorariora = ret("HORARIO")
                siaccz1 = ret("az1")
                haccz1 = ret("hz1")
                siaccz2 = ret("az2")
                haccz2 = ret("hz2")
                siaccz3 = ret("az3")
                haccz3 = ret("hz3")
                siaccz4 = ret("az4")
                haccz4 = ret("hz4")
                siaccz5 = ret("az5")
                haccz5 = ret("hz5")
                siaccz6 = ret("az6")
                haccz6 = ret("hz6")
                siaccz7 = ret("az7")
                haccz7 = ret("hz7")
                siaccz8 = ret("az8")
                haccz8 = ret("hz8")
                siaccz9 = ret("az9")
                haccz9 = ret("hz9")
                siaccz10 = ret("az10")
                haccz10 = ret("hz10")
                siaccz11 = ret("az11")
                haccz11 = ret("hz11")
                siaccz12 = ret("az12")
                haccz12 = ret("hz12")
                siaccz13 = ret("az13")
                haccz13 = ret("hz13")
                siaccz14 = ret("az14")
                haccz14 = ret("hz14")
                siaccz15 = ret("az15")
                haccz15 = ret("hz15")

                ' Only 0 counts as inactive; any other value in activo goes on to the date check.
                Dim activo_user As Integer = ret("activo")
                APBDF_11 = ret("apbdf")

                If activo_user = 0 Then
                    Dim L1 As String
                    Dim L2 As String
                    Dim retAccion As Byte

                    L1 = StringLen20("     USUARIO     ")
                    L2 = StringLen20("     INACTIVO    ")
                    ' Every refusal branch uses the same output call and builds its message as two
                    ' StringLen20 lines joined into one display write.
                    retAccion = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                    retAccion = KBIOMAXctl11.WriteDisplay(L1 & L2)
                    ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term11 & " a las " & Now.TimeOfDay.ToString
                    CodeSearch11 = False
                    b2enprocesoa11 = True
                Else
                    ' *************** VERIFICAR FECHA DE BAJA *************************
                    If fecha_limite11 < Now.Date Then
                        Dim L1 As String
                        Dim L2 As String
                        Dim retAccion As Byte
                        ' Only the date part of Now is compared, so a limit equal to today still
                        ' passes and the user is refused from the next day on.
                        L1 = StringLen20("   FECHA DE BAJA   ")
                        L2 = StringLen20("    SOBREPASADA    ")
                        retAccion = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                        retAccion = KBIOMAXctl11.WriteDisplay(L1 & L2)
                        ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term11 & " a las " & Now.TimeOfDay.ToString
                        CodeSearch11 = False
                        b2enprocesoa11 = True      ' ahora está ocupado

                        'Activar el control de antipassback
                    ElseIf My.Settings.act_antipassback = "1" Then
                        ' Stays empty unless the door maps to one of the es controls, and only "E"
                        ' or "S" in that Text can trigger a direction rule.
                        Dim puerta_actual_fichaje As String = ""

                        If puerta11 <> "0" And puerta11 <> 0 Then
                            ' A door outside 1 to 15 leaves puerta_actual_fichaje empty, so no
                            ' anti-passback or occupancy rule matches and the user falls
                            ' through to the allow path.
                            Select Case puerta11
                                Case "1"
                                    puerta_actual_fichaje = es1.Text
                                Case "2"
                                    puerta_actual_fichaje = es2.Text
                                Case "3"
                                    puerta_actual_fichaje = es3.Text
                                Case "4"
                                    puerta_actual_fichaje = es4.Text
                                Case "5"
                                    puerta_actual_fichaje = es5.Text
                                Case "6"
                                    puerta_actual_fichaje = es6.Text
                                Case "7"
                                    puerta_actual_fichaje = es7.Text
                                Case "8"
                                    puerta_actual_fichaje = es8.Text
                                Case "9"
                                    puerta_actual_fichaje = es9.Text
                                Case "10"
                                    puerta_actual_fichaje = es10.Text
                                Case "11"
                                    puerta_actual_fichaje = es11.Text
                                Case "12"
                                    puerta_actual_fichaje = es12.Text
                                Case "13"
                                    puerta_actual_fichaje = es13.Text
                                Case "14"
                                    puerta_actual_fichaje = es14.Text
                                Case "15"
                                    puerta_actual_fichaje = es15.Text
                            End Select
                            ' Direction rules come before the occupancy rule, so a user already
                            ' inside who tries to enter again gets this message, not the capacity
                            ' one.
                            If puerta_actual_fichaje = "E" And APBDF_11 = "D" Then

                                Dim L1 As String
                                Dim L2 As String
                                Dim retAccion As Byte

                                L1 = StringLen20("USTED YA ESTA DENTRO")
                                L2 = StringLen20("  DEBE SALIR ANTES  ")
                                retAccion = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                                retAccion = KBIOMAXctl11.WriteDisplay(L1 & L2)

                                ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term11 & " a las " & Now.TimeOfDay.ToString

                                CodeSearch11 = False
                                b2enprocesoa11 = True      ' ahora está ocupado

                            ElseIf puerta_actual_fichaje = "S" And APBDF_11 = "F" Then

                                Dim L1 As String
                                Dim L2 As String
                                Dim retAccion As Byte


                                L1 = StringLen20(" USTED YA ESTA FUERA")
                                L2 = StringLen20("  DEBE ENTRAR ANTES ")
                                retAccion = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                                retAccion = KBIOMAXctl11.WriteDisplay(L1 & L2)
                                ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term11 & " a las " & Now.TimeOfDay.ToString

                                CodeSearch11 = False
                                b2enprocesoa11 = True      ' ahora está ocupado
                            ElseIf Not My.Settings.aforo_max = 0 And Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max And puerta_actual_fichaje = "E" Then
                                Dim L1 As String
                                Dim L2 As String
                                Dim retAccion As Byte


                                L1 = StringLen20("  ACCESO DENEGADO   ")
                                L2 = StringLen20("AFORO MAX. ALCANZADO")
                                retAccion = KBIOMAXctl11.ActivateDigitalOutput(3, 5)
                                retAccion = KBIOMAXctl11.WriteDisplay(L1 & L2)
                                ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term11 & " a las " & Now.TimeOfDay.ToString
                                insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term11 & " a las " & Now.TimeOfDay.ToString, "0")
                                CodeSearch11 = False
                                b2enprocesoa11 = True      ' ahora está ocupado

                            Else
                                ' A check shows GroupBox1 and lets the loop carry on, and the True
                                ' result is returned after the reader closes. Any other tipo11
                                ' records the passage and returns at once.
                                CodeSearch11 = True
                                Select Case tipo11       ' coprueba si estamos comprobando, 
                                    Case "Comprobacion"  ' o realmente acabos de fichar
                                        ' es comprobacion
                                        GroupBox1.Visible = True
                                    Case Else
                                        acc_11_ok = True              ' SUPONEMOS ESTA OK,
                                        ' xSearch = id usuario 
                                        anotar_fichaje11(xSearch)
                                        ret.Close()
                                        dbCon.Close()
                                        Return True
                                End Select
                            End If
                        Else
                            ' Door "0" skips both the direction and occupancy rules and goes
                            ' straight to the allow path.
                            CodeSearch11 = True
                            Select Case tipo11      ' coprueba si estamos comprobando, 
                                Case "Comprobacion"
                                    ' es comprobacion
                                    GroupBox1.Visible = True
                                Case Else
                                    acc_11_ok = True              ' SUPONEMOS ESTA OK,
                                    ' xSearch = id usuario 
                                    anotar_fichaje11(xSearch)
                                    ret.Close()
                                    dbCon.Close()
                                    Return True
                            End Select

                        End If

                    Else
                        ' With anti-passback off, tipo11 is forced to "Fichaje", so even a
                        ' check request records a passage here.
                        tipo11 = "Fichaje"

                        acc_11_ok = True              ' SUPONEMOS ESTA OK,
                        ' xSearch = id usuario 
                        anotar_fichaje11(xSearch)
                        dbCon.Close()
                        Return True
                    End If

                End If

            End While
            ' Reached after the rows run out, after a refusal or after a check. The function
            ' returns whatever value CodeSearch11 was last given.
            ret.Close()
            ret = Nothing           'Destroy reader
            dbCon.Close()

        End If

    End Function


End Class
