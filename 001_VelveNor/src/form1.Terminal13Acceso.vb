Imports MySql.Data.MySqlClient
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Dim acc_13_ok As Boolean    'HACER ACCESO
    Dim APBDF_13 As String
    Public imagen_u_t_13 As Byte()

    Dim fecha_limite13 As Date


    Dim b2enprocesoa13 As Boolean
    Dim tipo13 As String

    Dim max_acc_dia_13 As Integer
    Dim max_acc_mes_13 As Integer

    Dim pass_usu_term13 As String
    Dim puerta13 As String

    ''' <summary>
    ''' Looks up user xSearch and decides access. Returns True only when the user passes every
    ''' check; a recorded clock-in also exits straight from inside the loop. A refusal, a failed
    ''' query or an unknown id all return False.
    ''' </summary>
    Private Function CodeSearch13(ByVal xSearch As String, ByVal nombre As String) As Boolean
        Dim pases_fuera_fecha13 As Integer
        Dim esta_activo As Integer
        ' This tests the field id_usu_term13, not xSearch, so the caller must set the field before
        ' the call.
        If id_usu_term13 = "----" Then
            Me.nom_usu_term13 = "Usuario No Identificado"
            Return 0

        End If


        ' Closing first means the connection is freshly opened on every lookup, whatever state an
        ' earlier call left it in.
        If Not Me.dbCon Is Nothing Then
            Me.dbCon.Close()
        End If


        Me.dbCon.Open()

        Dim command2 As New MySqlCommand()
        command2.Connection = Me.dbCon
        command2.CommandText = "SELECT * FROM usuarios where id = @id"
        command2.Parameters.AddWithValue("@id", xSearch)
        command2.CommandType = CommandType.Text
        Dim selectReader3 As IDataReader
        Try
            ' If the query fails, a notification is written and the function returns its default
            ' of False.
            selectReader3 = command2.ExecuteReader()
        Catch ex1 As Exception
            Me.insertar_notificacion("Error " & ex1.ToString, "0")
            Me.dbCon.Close()
            Exit Function
        End Try
        ' An id with no matching row skips every check and returns False.
        While selectReader3.Read

            Try
                ' A NULL limit (no end date) becomes the maximum Date, so the expiry check below
                ' never treats that user as expired.
                Me.fecha_limite13 = selectReader3("fecha_limite")
            Catch ex5 As Exception
                Me.fecha_limite13 = Date.MaxValue
            End Try

            Try
                ' On a null or unreadable value the field is set to 0, which means no limit.
                Me.max_acc_dia_13 = selectReader3("Numero_Accesos_maximos_dia")
            Catch ex6 As Exception
                Me.max_acc_dia_13 = 0
            End Try

            Try
                pases_fuera_fecha13 = selectReader3("pases_fuera_fecha")
                ' Grace days extend the limit. A limit of the 10th with pases_fuera_fecha = 3
                ' becomes the 13th.
                Me.fecha_limite13 = fecha_limite13.AddDays(pases_fuera_fecha13)
            Catch ex7 As Exception

            End Try

            Try
                Me.max_acc_mes_13 = selectReader3("Numero_Accesos_maximos_mes")
            Catch ex8 As Exception
                Me.max_acc_mes_13 = 0
            End Try

            Try
                Me.imagen_u_t_13 = selectReader3("imagen")
            Catch ex1 As Exception
                Me.imagen_u_t_13 = Nothing
            End Try

            ' Unlike the reads above, a failure here is not caught and leaves the function through
            ' the caller.
            Me.pass_usu_term13 = selectReader3("password")
            Try
                ' The name and id are set only if both name columns convert; otherwise the result
                ' is marked False, but the checks below can still set it to True.
                Me.textcompro2.Text = selectReader3("nombre") & " " & selectReader3("apellidos")
                Me.nom_usu_term13 = selectReader3("nombre") & " " & selectReader3("apellidos")
                Me.id_usu_term13 = xSearch
            Catch ex10 As Exception
                CodeSearch13 = False
            End Try

            Me.nhorariora = selectReader3("HORARIO")

            ' Zone flags azN and hours hzN are read for zones 1 to 15.
            Me.siaccz1 = selectReader3("az1")
            Me.haccz1 = selectReader3("hz1")
            Me.siaccz2 = selectReader3("az2")
            Me.haccz2 = selectReader3("hz2")
            Me.siaccz3 = selectReader3("az3")
            Me.haccz3 = selectReader3("hz3")
            Me.siaccz4 = selectReader3("az4")
            Me.haccz4 = selectReader3("hz4")
            Me.siaccz5 = selectReader3("az5")
            Me.haccz5 = selectReader3("hz5")
            Me.siaccz6 = selectReader3("az6")
            Me.haccz6 = selectReader3("hz6")
            Me.siaccz7 = selectReader3("az7")
            Me.haccz7 = selectReader3("hz7")
            Me.siaccz8 = selectReader3("az8")
            Me.haccz8 = selectReader3("hz8")
            Me.siaccz9 = selectReader3("az9")
            Me.haccz9 = selectReader3("hz9")
            Me.siaccz10 = selectReader3("az10")
            Me.haccz10 = selectReader3("hz10")
            Me.siaccz11 = selectReader3("az11")
            Me.haccz11 = selectReader3("hz11")
            Me.siaccz12 = selectReader3("az12")
            Me.haccz12 = selectReader3("hz12")
            Me.siaccz13 = selectReader3("az13")
            Me.haccz13 = selectReader3("hz13")
            Me.siaccz14 = selectReader3("az14")
            Me.haccz14 = selectReader3("hz14")
            Me.siaccz15 = selectReader3("az15")
            Me.haccz15 = selectReader3("hz15")

            esta_activo = selectReader3("activo")
            APBDF_13 = selectReader3("apbdf")


            ' Order of checks: inactive first, then expiry, then antipassback and occupancy. Each
            ' refusal pulses relay 3 for 5 seconds, writes two 20-character lines to the display
            ' and sets b2enprocesoa13.
            If esta_activo = 0 Then

                Dim comando_mensaje_inactivo2 As String
                Dim comando_mensaje_inactivo21 As String
                Dim linea1 As String
                Dim linea2 As String
                Dim resultado As Byte

                '/*  LINEA  1  */
                comando_mensaje_inactivo2 = "     USUARIO     "                          ' 2.- Cadena de caracteres a mostrar en el display.
                linea1 = StringLen20(comando_mensaje_inactivo2)                       '     Normaliza la cadena de caracteres a 20 caracteres.
                '/*  LINEA  2  */
                comando_mensaje_inactivo21 = "     INACTIVO    "                          ' 2.- Cadena de caracteres a mostrar en el display.
                linea2 = StringLen20(comando_mensaje_inactivo21)                       '     Normaliza la cadena de caracteres a 20 caracteres.

                resultado = Me.KBIOMAXctl13.ActivateDigitalOutput(3, 5)            '     Ejemplo, se activa el relé 3 durante 5 segundos.
                resultado = Me.KBIOMAXctl13.WriteDisplay(linea1 & linea2)  '     Muestra el mensaje en el display.

                Me.ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term13 & " a las " & Now.TimeOfDay.ToString
                CodeSearch13 = False
                b2enprocesoa13 = True

            ElseIf Me.fecha_limite13 < Now.Date Then
                'fecha caducada
                Dim var_20str_25 As String
                Dim var_20str_21 As String
                Dim var_20str_22 As String
                Dim resultado As Byte

                '/*  LINEA  1  */
                var_20str_25 = "   FECHA DE BAJA   "
                var_20str_21 = StringLen20(var_20str_25)
                '/*  LINEA  2  */
                var_20str_25 = "    SOBREPASADA    "
                var_20str_22 = StringLen20(var_20str_25)

                resultado = Me.KBIOMAXctl13.ActivateDigitalOutput(3, 5)                         ' 5.- Ejemplo, se activa el relé 3 durante 5 segundos.
                resultado = Me.KBIOMAXctl13.WriteDisplay(var_20str_21 & var_20str_22) ' 6.- Muestra el mensaje en el display.

                Me.ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term13 & " a las " & Now.TimeOfDay.ToString
                CodeSearch13 = False
                b2enprocesoa13 = True

            Else

            ' With antipassback off, tipo13 is forced to "Fichaje", so the confirmation panel is
            ' never shown and the clock-in is always recorded.
            If My.Settings.act_antipassback = "1" Then


                Dim puerta_actual_fichaje As String = ""

                ' Door "0" skips the direction checks. A door outside 1 to 15 leaves puerta_actual_fichaje empty,
                ' which also skips the occupancy check, because that check needs puerta_actual_fichaje = "E".
                If puerta13 <> "0" And puerta13 <> 0 Then

                    ' Each esN box holds the direction of door N: "E" for entry, "S" for exit.
                    Select Case puerta13

                        Case "1"
                            puerta_actual_fichaje = Me.es1.Text

                        Case "2"
                            puerta_actual_fichaje = Me.es2.Text

                        Case "3"
                            puerta_actual_fichaje = Me.es3.Text
                        Case "4"
                            puerta_actual_fichaje = Me.es4.Text

                        Case "5"
                            puerta_actual_fichaje = Me.es5.Text

                        Case "6"
                            puerta_actual_fichaje = Me.es6.Text

                        Case "7"
                            puerta_actual_fichaje = Me.es7.Text

                        Case "8"
                            puerta_actual_fichaje = Me.es8.Text

                        Case "9"
                            puerta_actual_fichaje = Me.es9.Text

                        Case "10"
                            puerta_actual_fichaje = Me.es10.Text

                        Case "11"
                            puerta_actual_fichaje = Me.es11.Text

                        Case "12"
                            puerta_actual_fichaje = Me.es12.Text

                        Case "13"
                            puerta_actual_fichaje = Me.es13.Text

                        Case "14"
                            puerta_actual_fichaje = Me.es14.Text

                        Case "15"
                            puerta_actual_fichaje = Me.es15.Text
                    End Select


                    ' APBDF_13 "D" on an entry door refuses with "already inside". "F" on an exit
                    ' door refuses with "already outside".
                    If puerta_actual_fichaje = "E" And APBDF_13 = "D" Then
                        Dim comando_mensaje_inactivo2 As String
                        Dim comando_mensaje_inactivo21 As String
                        Dim linea1 As String
                        Dim linea2 As String
                        Dim resultado As Byte

                        '/*  LINEA  1  */
                        comando_mensaje_inactivo2 = "USTED YA ESTA DENTRO"                          ' 2.- Cadena de caracteres a mostrar en el display.
                        linea1 = StringLen20(comando_mensaje_inactivo2)                       '     Normaliza la cadena de caracteres a 20 caracteres.
                        '/*  LINEA  2  */
                        comando_mensaje_inactivo21 = "  DEBE SALIR ANTES  "                          ' 2.- Cadena de caracteres a mostrar en el display.
                        linea2 = StringLen20(comando_mensaje_inactivo21)                       '     Normaliza la cadena de caracteres a 20 caracteres.

                        resultado = Me.KBIOMAXctl13.ActivateDigitalOutput(3, 5)            '     Ejemplo, se activa el relé 3 durante 5 segundos.
                        resultado = Me.KBIOMAXctl13.WriteDisplay(linea1 & linea2)  '     Muestra el mensaje en el display.

                        Me.ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term13 & " a las " & Now.TimeOfDay.ToString
                        CodeSearch13 = False
                        b2enprocesoa13 = True
                    ElseIf puerta_actual_fichaje = "S" And APBDF_13 = "F" Then
                        Dim comando_mensaje_inactivo2 As String
                        Dim comando_mensaje_inactivo21 As String
                        Dim linea1 As String
                        Dim linea2 As String
                        Dim resultado As Byte

                        '/*  LINEA  1  */
                        comando_mensaje_inactivo2 = " USTED YA ESTA FUERA"                          ' 2.- Cadena de caracteres a mostrar en el display.
                        linea1 = StringLen20(comando_mensaje_inactivo2)                       '     Normaliza la cadena de caracteres a 20 caracteres.
                        '/*  LINEA  2  */
                        comando_mensaje_inactivo21 = "  DEBE ENTRAR ANTES "                          ' 2.- Cadena de caracteres a mostrar en el display.
                        linea2 = StringLen20(comando_mensaje_inactivo21)                       '     Normaliza la cadena de caracteres a 20 caracteres.

                        resultado = Me.KBIOMAXctl13.ActivateDigitalOutput(3, 5)            '     Ejemplo, se activa el relé 3 durante 5 segundos.
                        resultado = Me.KBIOMAXctl13.WriteDisplay(linea1 & linea2)  '     Muestra el mensaje en el display.

                        Me.ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term13 & " a las " & Now.TimeOfDay.ToString

                        CodeSearch13 = False
                        b2enprocesoa13 = True
                    Else
                        ' A limit of 0 turns occupancy control off. With And, every operand is
                        ' evaluated, so af_act must hold a number even when the limit is 0. With
                        ' aforo_max = 50, a count of "50" is refused and "49" is let in.
                        If My.Settings.aforo_max <> 0 And Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max And puerta_actual_fichaje = "E" Then
                            Dim comando_mensaje_inactivo2 As String
                            Dim comando_mensaje_inactivo21 As String
                            Dim linea1 As String
                            Dim linea2 As String
                            Dim resultado As Byte

                            '/*  LINEA  1  */
                            comando_mensaje_inactivo2 = "  ACCESO DENEGADO   "                          ' 2.- Cadena de caracteres a mostrar en el display.
                            linea1 = StringLen20(comando_mensaje_inactivo2)                       '     Normaliza la cadena de caracteres a 20 caracteres.
                            '/*  LINEA  2  */
                            comando_mensaje_inactivo21 = "AFORO MAX. ALCANZADO"                          ' 2.- Cadena de caracteres a mostrar en el display.
                            linea2 = StringLen20(comando_mensaje_inactivo21)                       '     Normaliza la cadena de caracteres a 20 caracteres.

                            resultado = Me.KBIOMAXctl13.ActivateDigitalOutput(3, 5)            '     Ejemplo, se activa el relé 3 durante 5 segundos.
                            resultado = Me.KBIOMAXctl13.WriteDisplay(linea1 & linea2)  '     Muestra el mensaje en el display.

                            Me.ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term13 & " a las " & Now.TimeOfDay.ToString
                            Me.insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term13 & " a las " & Now.TimeOfDay.ToString, "0")

                            CodeSearch13 = False
                            b2enprocesoa13 = True
                        Else
                            CodeSearch13 = True
                            ' "Comprobacion" only shows the confirmation panel and keeps reading
                            ' rows. Any other type records the clock-in, closes the reader and the
                            ' connection, and exits at once.
                            Select Case Me.tipo13
                                Case "Comprobacion"
                                    GroupBox1.Visible = True
                                Case Else
                                    acc_13_ok = True
                                    Me.anotar_fichaje13(xSearch)
                                    selectReader3.Close()
                                    Me.dbCon.Close()
                                    Exit Function
                            End Select
                        End If
                    End If
                Else
                    CodeSearch13 = True
                    Select Case Me.tipo13
                        Case "Comprobacion"
                            GroupBox1.Visible = True

                        Case Else
                            acc_13_ok = True
                            Me.anotar_fichaje13(xSearch)
                            selectReader3.Close()
                            Me.dbCon.Close()
                            Exit Function
                    End Select
                End If

            Else
                CodeSearch13 = True
                Me.tipo13 = "Fichaje"
                acc_13_ok = True
                Me.anotar_fichaje13(xSearch)
                ' This branch closes the connection itself, because Exit Function skips the
                ' cleanup after the loop.
                Me.dbCon.Close()
                Exit Function

            End If

            End If

        End While

        ' Reached only when no branch exited early: after a refusal, a confirmation panel or an id
        ' with no row.
        selectReader3.Close()
        selectReader3 = Nothing
        Me.dbCon.Close()

    End Function

End Class
