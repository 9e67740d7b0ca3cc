' Looks up the identifier presented at terminal 1 in the `usuarios` table and copies that record
' into form-level fields: name, password, image, limit date, access limits, zone flags and
' schedules, and pass-back status. It then decides whether the punch is accepted. The checks run
' in a fixed order: inactive account, a repeated punch by the same id a moment later, a passed
' limit date, and then pass-back and capacity rules when those are enabled. Every denial writes
' two padded 20-character lines to the terminal display, calls `ActivateDigitalOutput(3, 5)`,
' updates the status label and leaves the function result False. An accepted punch acts according
' to `tipo`: it shows `GroupBox1` or the welcome dialog, opens the kiosk screens, or records the
' punch through `anotar_fichaje`.
Imports System.Management
Imports MySql.Data.MySqlClient
Imports System.Math
Imports Microsoft.Win32


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result stays at its default False when no row matches, when the query fails, or when
    ''' `id_usu_term1` is "----". It is set True only on an accept path. Denials from the inactive
    ''' and repeated-punch checks set `enprocesoa3`, while denials from the date, pass-back and
    ''' capacity checks set `b2enprocesoa`.
    ''' </summary>
    Private Function CodeSearch(ByVal xSearch As String, ByVal nombre As String) As Boolean
        Dim Comm As MySql.Data.MySqlClient.MySqlCommand
        Dim DBR As IDataReader
        Dim nRet As Byte
        Dim esta_activo As Integer
        Dim dias_fuera_fecha As Integer
        Dim seguido As Boolean
        Dim Buffer_String19 As String
        Dim Buffer_String21 As String
        ' The image is cleared before anything else, so a skipped lookup or an unreadable `imagen`
        ' column never leaves the previous user's picture in place.
        imagen_u_t_1 = Nothing
        ' The guard tests `id_usu_term1`, but the query below searches by `xSearch`. With "----"
        ' no database work happens and only the display name is set.
        If id_usu_term1 = "----" Then
            nom_usu_term1 = "Usuario No Identificado"
        Else


            Comm = New MySql.Data.MySqlClient.MySqlCommand

            ' Closing it here lets `Open` run whatever state an earlier use left the connection in.
            If Not (dbCon4 Is Nothing) Then
                dbCon4.Close()
            End If

            dbCon4.Open()
            Comm.Connection = dbCon4

            ' `xSearch` is bound as the `@id` parameter rather than concatenated into the SQL
            ' text.
            Comm.CommandText = "SELECT * FROM usuarios where id = @id"
            Comm.Parameters.AddWithValue("@id", xSearch)
            Comm.CommandType = CommandType.Text
            Try
                DBR = Comm.ExecuteReader()

            Catch ex As Exception
                ' When execution fails, the exception text is logged, the connection is closed and
                ' the function exits with False. No reader exists yet, so nothing else needs
                ' closing.
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon4.Close()
                Exit Function
            End Try

            ' `Continue While` in the branches below moves on to the next returned row; it does
            ' not retry the same one. With a single matching id, that ends the loop and reaches
            ' the shared cleanup after it.
            While DBR.Read()

                Try
                    fecha_limite1 = CDate(DBR.Item("fecha_limite"))
                Catch ex1 As Exception
                    ' A missing or unconvertible date becomes `Date.MaxValue`, so the limit-date
                    ' check further down never denies this user.
                    fecha_limite1 = Date.MaxValue
                End Try

                Try
                    imagen_u_t_1 = DBR.Item("imagen")
                Catch ex As Exception
                    imagen_u_t_1 = Nothing
                End Try
                pass_usu_term1 = DBR.Item("password")


                Try


                    textcompro2.Text = DBR.Item("nombre") & " " & DBR.Item("apellidos")
                    nom_usu_term1 = DBR.Item("nombre") & " " & DBR.Item("apellidos")
                    id_usu_term1 = xSearch

                Catch ex As Exception
                    CodeSearch = False

                End Try


                Try
                    comida = DBR.Item("Tarjeta2")
                Catch ex As Exception
                    comida = "Vale de comida"
                End Try
                Try
                    nhorariora = DBR.Item("HORARIO")
                Catch ex As Exception

                End Try

                Try
                    dias_fuera_fecha = DBR.Item("pases_fuera_fecha")
                    ' The limit is extended by `pases_fuera_fecha` days: a limit on day X with a
                    ' value of 3 accepts punches through day X+3. If the limit is `Date.MaxValue`,
                    ' a positive `AddDays` throws inside this `Try`, and the assignment is
                    ' skipped, so the limit stays at the maximum.
                    fecha_limite1 = fecha_limite1.AddDays(dias_fuera_fecha)
                Catch ex As Exception
                    'no hay valor en el sql

                End Try
                ' The limits are fields. If a read fails, the field is cleared.
                Try
                    max_acc_dia_1 = CInt(DBR.Item("Numero_Accesos_maximos_dia"))

                Catch ex As Exception
                    max_acc_dia_1 = Nothing
                End Try
                Try
                    max_acc_mes_1 = CInt(DBR.Item("Numero_Accesos_maximos_mes"))

                Catch ex As Exception
                    max_acc_mes_1 = Nothing
                End Try
                Try
                    max_acc_semana_1 = CInt(DBR.Item("Numero_Accesos_maximos_semana"))

                Catch ex As Exception
                    max_acc_semana_1 = Nothing
                End Try
                ' All fifteen zone flags and schedules are cleared before the reads below. A row
                ' whose zone columns fail part-way therefore never inherits the previous user's
                ' zone permissions.
                siaccz1 = Nothing
                haccz1 = Nothing
                siaccz2 = Nothing
                haccz2 = Nothing
                siaccz3 = Nothing
                haccz3 = Nothing
                siaccz4 = Nothing
                haccz4 = Nothing
                siaccz5 = Nothing
                haccz5 = Nothing
                siaccz6 = Nothing
                haccz6 = Nothing
                siaccz7 = Nothing
                haccz7 = Nothing
                siaccz8 = Nothing
                haccz8 = Nothing
                siaccz9 = Nothing
                haccz9 = Nothing
                siaccz10 = Nothing
                haccz10 = Nothing
                siaccz11 = Nothing
                haccz11 = Nothing
                siaccz12 = Nothing
                haccz12 = Nothing
                siaccz13 = Nothing
                haccz13 = Nothing
                siaccz14 = Nothing
                haccz14 = Nothing
                siaccz15 = Nothing
                haccz15 = Nothing
                Try
                    ' One `Try` covers all zones. The first unreadable column leaves that zone and
                    ' every later one cleared.
                    siaccz1 = CInt(DBR.Item("az1"))
                    haccz1 = DBR.Item("hz1")
                    siaccz2 = CInt(DBR.Item("az2"))
                    haccz2 = DBR.Item("hz2")
                    siaccz3 = CInt(DBR.Item("az3"))
                    haccz3 = DBR.Item("hz3")
                    siaccz4 = CInt(DBR.Item("az4"))
                    haccz4 = DBR.Item("hz4")
                    siaccz5 = CInt(DBR.Item("az5"))
                    haccz5 = DBR.Item("hz5")
                    siaccz6 = CInt(DBR.Item("az6"))
                    haccz6 = DBR.Item("hz6")
                    siaccz7 = CInt(DBR.Item("az7"))
                    haccz7 = DBR.Item("hz7")
                    siaccz8 = CInt(DBR.Item("az8"))
                    haccz8 = DBR.Item("hz8")
                    siaccz9 = CInt(DBR.Item("az9"))
                    haccz9 = DBR.Item("hz9")
                    siaccz10 = CInt(DBR.Item("az10"))
                    haccz10 = DBR.Item("hz10")
                    siaccz11 = CInt(DBR.Item("az11"))
                    haccz11 = DBR.Item("hz11")
                    siaccz12 = CInt(DBR.Item("az12"))
                    haccz12 = DBR.Item("hz12")
                    siaccz13 = CInt(DBR.Item("az13"))
                    haccz13 = DBR.Item("hz13")
                    siaccz14 = CInt(DBR.Item("az14"))
                    haccz14 = DBR.Item("hz14")
                    siaccz15 = CInt(DBR.Item("az15"))
                    haccz15 = DBR.Item("hz15")
                Catch ex As Exception
                End Try

                Try
                    ' `esta_activo` starts at 0, so an unreadable `activo` counts as inactive below.
                    esta_activo = DBR.Item("activo")
                Catch ex As Exception
                End Try
                Try
                    ' The `Catch` assigns nothing, so an unreadable `APBDF` leaves whatever value
                    ' the previous lookup stored. The pass-back checks below compare against that
                    ' value.
                    APBDF_1 = DBR.Item("APBDF")
                Catch ex As Exception
                End Try
                Try
                    comida = DBR.Item("Tarjeta2")
                Catch ex As Exception
                    comida = "Vale de comida"
                End Try
                Try
                    temp_departamento = DBR.Item("departamento")
                Catch ex As Exception
                    temp_departamento = ""
                End Try
                Try
                    temp_socio = DBR.Item("n_socio")
                Catch ex As Exception
                    temp_socio = ""
                End Try
                ' `min` keeps "0,0" if `dif_minutos` throws. Because "0,0" is one of the strings
                ' tested next, a failed time difference counts as a repeated punch.
                Dim min As String = "0,0"
                Try
                    min = dif_minutos(ult_hora1, Now) 'en minutos
                Catch ex As Exception

                End Try

                ' Only these six exact strings mark the punch as consecutive, with or without one
                ' leading space; any other text returned by `dif_minutos` leaves `seguido` False.
                ' The comparison is on text, not on a numeric value.
                If min = "0,0" Or min = " 0,0" Or min = "0,1" Or min = "0,2" Or min = " 0,1" Or min = " 0,2" Then
                    seguido = True

                Else
                    seguido = False
                End If


                ' This check runs first, so an inactive user is reported as inactive even when the
                ' punch would also count as repeated or past its limit date.
                If esta_activo = 0 Then
                    Buffer_String19 = KimLib01.StringLen20("     USUARIO     ")
                    Buffer_String21 = KimLib01.StringLen20("     INACTIVO    ")
                    nRet = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                    nRet = KBIOMAXctl1.WriteDisplay(Buffer_String19 + Buffer_String21)
                    ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term1 & " a las " & Now.TimeOfDay.ToString

                    CodeSearch = False
                    enprocesoa3 = True
                    Continue While
                ElseIf (My.Settings.controlar_Seguidos = "1" And xSearch = ult_id1 And seguido) Then
                    Buffer_String19 = KimLib01.StringLen20("  El Fichaje ya fue ")
                    Buffer_String21 = KimLib01.StringLen20(" Registrado, Gracias")
                    nRet = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                    nRet = KBIOMAXctl1.WriteDisplay(Buffer_String19 + Buffer_String21)
                    ToolStripStatusLabel1.Text = "Usuario intentando fichar SEGUIDO: " & nom_usu_term1 & " a las " & Now.TimeOfDay.ToString

                    CodeSearch = False
                    enprocesoa3 = True
                    Continue While

                End If


                ' Only the date part of now is compared. A limit of yesterday is denied, while a
                ' limit of today at any time of day is still accepted.
                If fecha_limite1 < Now.Date Then
                    Buffer_String19 = KimLib01.StringLen20("   FECHA DE BAJA   ")
                    Buffer_String21 = KimLib01.StringLen20("    SOBREPASADA    ")
                    nRet = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                    nRet = KBIOMAXctl1.WriteDisplay(Buffer_String19 + Buffer_String21)
                    ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term1 & " a las " & Now.TimeOfDay.ToString

                    CodeSearch = False
                    b2enprocesoa = True
                    Continue While
                End If
                ' When the pass-back setting is not "1", control skips to the final `Else`, which
                ' runs none of the door, pass-back or capacity checks.
                If My.Settings.act_antipassback = "1" Then


                    Dim puerta_actual_fichaje As String = ""
                    ' Door "0" skips the door mapping and goes to the accept branch further down.
                    ' Doors 1 to 15 take their direction from the text of `es1` to `es15`. Any
                    ' other door value leaves an empty string, which matches neither "E" nor "S"
                    ' and so also reaches the accept `Else`.
                    If Not (puerta = "0" Or puerta = 0) Then

                        Select Case puerta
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

                        ' An "E" door is refused while `APBDF_1` is "D", and the next test refuses
                        ' an "S" door while it is "F". Any other pairing goes on to the capacity
                        ' check.
                        If puerta_actual_fichaje = "E" And APBDF_1 = "D" Then

                            Buffer_String19 = KimLib01.StringLen20("USTED YA ESTA DENTRO")
                            Buffer_String21 = KimLib01.StringLen20("  DEBE SALIR ANTES  ")
                            nRet = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                            nRet = KBIOMAXctl1.WriteDisplay(Buffer_String19 + Buffer_String21)
                            ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term1 & " a las " & Now.TimeOfDay.ToString
                            insertar_notificacion("Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term1 & " a las " & Now.TimeOfDay.ToString, "0")

                            CodeSearch = False
                            b2enprocesoa = True
                            Continue While

                        ElseIf puerta_actual_fichaje = "S" And APBDF_1 = "F" Then
                            Buffer_String19 = KimLib01.StringLen20(" USTED YA ESTA FUERA")
                            Buffer_String21 = KimLib01.StringLen20("  DEBE ENTRAR ANTES ")
                            nRet = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                            nRet = KBIOMAXctl1.WriteDisplay(Buffer_String19 + Buffer_String21)
                            ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term1 & " a las " & Now.TimeOfDay.ToString
                            insertar_notificacion("Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term1 & " a las " & Now.TimeOfDay.ToString, "0")

                            CodeSearch = False
                            b2enprocesoa = True
                            Continue While
                        ElseIf My.Settings.aforo_max <> 0 And Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max And puerta_actual_fichaje = "E" Then
                            Buffer_String19 = KimLib01.StringLen20("  ACCESO DENEGADO   ")
                            Buffer_String21 = KimLib01.StringLen20("AFORO MAX. ALCANZADO")
                            nRet = KBIOMAXctl1.ActivateDigitalOutput(3, 5)
                            nRet = KBIOMAXctl1.WriteDisplay(Buffer_String19 + Buffer_String21)
                            ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term1 & " a las " & Now.TimeOfDay.ToString
                            insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term1 & " a las " & Now.TimeOfDay.ToString, "0")

                            CodeSearch = False
                            b2enprocesoa = True
                            Continue While
                        Else
                            ' In this door-mapped branch, "Kiosko" has no case of its own, so it
                            ' falls to `Case Else` and records a punch. The reader and connection
                            ' are closed by hand before `Exit Function` because that exit skips
                            ' the cleanup after the loop.
                            CodeSearch = True

                            insertar_notificacion("Tipo - Copdeseach: " & tipo, "0")

                            Select Case tipo
                                Case "Comprobacion"
                                    GroupBox1.Visible = True
                                Case Else
                                    acc_1_ok = True
                                    insertar_notificacion("Anotar fichaje: " & xSearch, "0")
                                    anotar_fichaje(xSearch)
                                    DBR.Close()
                                    dbCon4.Close()
                                    Exit Function

                            End Select

                            Continue While
                        End If

                    Else
                        ' Door "0" accept path. "Kiosko" logs the user in by fingerprint, shows
                        ' the configuration control only when `es_admin` is "1", sets the type
                        ' field to "M", reloads through `cmdLoadDB_Click` and then swaps the
                        ' identification screen for the user-data screen.
                        CodeSearch = True

                        insertar_notificacion("Tipo - Copdeseach: " & tipo, "0")
                        Select Case tipo
                            Case "Comprobacion"
                                GroupBox1.Visible = True
                            Case "Kiosko"
                                Login_kiosko_Huella(xSearch)
                                If Kiosko_inicio.es_admin = "1" Then
                                    kiosko_datos_de_usuario.configuracion.Visible = True
                                Else
                                    kiosko_datos_de_usuario.configuracion.Visible = False
                                End If
                                kiosko_datos_de_usuario.tipo.Text = "M"
                                kiosko_datos_de_usuario.Button2.Visible = True
                                cmdLoadDB_Click()
                                kiosko_datos_de_usuario.Show()
                                Kiosko_identificacion_huella.Hide()
                            Case Else
                                acc_1_ok = True
                                insertar_notificacion("Anotar fichaje: " & xSearch, "0")
                                anotar_fichaje(xSearch)
                                DBR.Close()
                                dbCon4.Close()
                                Exit Function

                        End Select


                        Continue While
                    End If
                Else
                    ' Accept path used when pass-back is disabled. For "Comprobacion", the welcome
                    ' dialog appears only when the `mostrar_bienv` setting is "1".
                    CodeSearch = True

                    insertar_notificacion("Tipo - Copdeseach: " & tipo, "0")

                    Select Case tipo
                        Case "Comprobacion"
                            GroupBox1.Visible = True
                            If My.Settings.mostrar_bienv = "1" Then
                                Try
                                    If My.Settings.temp = "1" Then
                                        ' The interval is read from `Configuracion.tiempo` in
                                        ' seconds and converted to milliseconds, so "5" gives
                                        ' 5000.
                                        bienv.Timer1.Interval = Int(Configuracion.tiempo.Text) * 1000
                                        bienv.Timer1.Enabled = True
                                    Else

                                        bienv.Timer1.Enabled = False
                                    End If
                                    cargar_Datos_para_bienv(xSearch)
                                    If Estado = "Entrada" Then
                                        bienv.entrada.Visible = True
                                        bienv.salida.Visible = False
                                    Else
                                        bienv.entrada.Visible = False
                                        bienv.salida.Visible = True
                                    End If
                                    bienv.Refresh()
                                    bienv.PictureBox2.Refresh()
                                    Try
                                        ' `ShowDialog` is modal, so the reader and `dbCon4` stay
                                        ' open until the welcome dialog closes. Exceptions from
                                        ' showing it, or from preparing it, are swallowed.
                                        bienv.ShowDialog()
                                    Catch ex As Exception

                                    End Try
                                Catch ex As Exception

                                End Try
                            End If


                        ' In this branch, a found user with "Kiosko" gets the identification-error
                        ' panel and text rather than the user-data screen that the door-0 branch
                        ' opens.
                        Case "Kiosko"
                            Kiosko_identificacion_huella.Panel1.Visible = True
                            Kiosko_identificacion_huella.resp.Text = "Error en la identificacion por huella"
                        Case Else
                            insertar_notificacion("Anotar fichaje: " & xSearch, "0")
                            acc_1_ok = True
                            anotar_fichaje(xSearch)
                            DBR.Close()
                            dbCon4.Close()
                            Exit Function
                    End Select

                End If

            End While
            ' Shared cleanup, reached when no row matched or after denial, "Comprobacion" or
            ' door-0 "Kiosko" paths. Closing the connection is wrapped so that a failure there
            ' does not escape the function.
            DBR.Close()
            DBR = Nothing
            Try
                dbCon4.Close()
            Catch ex As Exception

            End Try
        End If
    End Function


End Class
