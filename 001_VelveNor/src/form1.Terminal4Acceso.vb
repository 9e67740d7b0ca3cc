' Looks up a person by id for terminal 4, loads their record into form-level fields, and decides
' whether to let them through. It reads id_usu_term4, puerta4 and tipo4, which must be set before
' the call. Refusals cover an inactive user, an end date passed after grace days, anti-passback
' direction and full capacity. Each refusal pulses digital output 3 on the terminal, writes two
' display lines and a status-bar message, and returns False. An accepted person either gets
' GroupBox1 shown for a check or has the punch recorded through anotar_fichaje4.
Imports System.Data
Imports KNet.BioNet
Imports System.IO.Ports
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True whenever a punch is recorded for terminal 4; nothing in this method sets it back
    ''' to False.
    ''' </summary>
    Dim acc_4_ok As Boolean
    ''' <summary>
    ''' Last known position from the apbdf column: with anti-passback on, "D" blocks another entry
    ''' and "F" blocks another exit.
    ''' </summary>
    Dim APBDF_4 As String
    ''' <summary>
    ''' Bytes from the imagen column, or Nothing when the column is null or is not a byte array.
    ''' </summary>
    Public imagen_u_t_4() As Byte
    ''' <summary>
    ''' End date from the record, moved forward by the pases_fuera_fecha grace days.
    ''' </summary>
    Dim fecha_limite4 As Date

    ''' <summary>
    ''' Set to True by the refusals for a passed end date, for anti-passback and for capacity.
    ''' </summary>
    Dim b2enprocesoa4 As Boolean
    ''' <summary>
    ''' Set to True only when an inactive user is refused.
    ''' </summary>
    Dim b4enprocesoa3 As Boolean
    ''' <summary>
    ''' Mode of the current read: "Comprobacion" only shows GroupBox1, and any other value records a
    ''' punch.
    ''' </summary>
    Dim tipo4 As String

    ''' <summary>
    ''' Door number of the terminal. Values 1 to 15 select an es text, and 0 skips the anti-passback
    ''' and capacity checks.
    ''' </summary>
    Dim puerta4 As Integer
    Dim max_acc_dia_4, max_acc_mes_4 As Integer

    ''' <summary>
    ''' Password column of the last user read; a null there makes CStr throw, and the method
    ''' rethrows it.
    ''' </summary>
    Dim pass_usu_term4 As String

    ''' <summary>
    ''' Returns True only on acceptance. A "----" id, an unknown id, a failed query and every
    ''' refusal leave the default False.
    ''' </summary>
    Private Function CodeSearch4(ByVal xSearch As String, ByVal nombre As String) As Boolean
        Dim esta_activo As Integer
        Dim lector As IDataReader
        Dim dias_fuera_fecha As Integer
        Dim dbcmd As MySqlCommand


        ' "----" marks an unidentified reading, so the method returns False before touching the
        ' database.
        If id_usu_term4 = "----" Then
            nom_usu_term4 = "Usuario No Identificado"
            Exit Function
        End If

        insertar_notificacion("CodeSearch4 " & xSearch, "0")

        dbcmd = New MySqlCommand()

        ' Closing first means each call works on a freshly opened connection.
        If Not dbCon Is Nothing Then dbCon.Close()
        dbCon.Open()

        dbcmd.Connection = dbCon
        dbcmd.CommandText = "SELECT * FROM usuarios where id = @id"
        dbcmd.Parameters.AddWithValue("@id", xSearch)
        dbcmd.CommandType = CommandType.Text

        Try
            ' If the query fails, the error is logged and the connection closed, and the method
            ' returns False.
            lector = dbcmd.ExecuteReader()

        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            dbCon.Close()
            Exit Function
        End Try

        Try
        ' An accepted punch exits on the first row, while refusals and check mode let the loop
        ' keep reading.
        While lector.Read

            Try
                ' A null end date (none set) becomes Date.MaxValue, which is never earlier than
                ' today, so the end-date check below does not refuse the person.
                fecha_limite4 = lector.Item("fecha_limite")
            Catch ex As Exception
                fecha_limite4 = Date.MaxValue
            End Try

            Try
                imagen_u_t_4 = DirectCast(lector.Item("imagen"), Byte())

            Catch ex As Exception
                imagen_u_t_4 = Nothing
            End Try

            ' If the column can't be read, the limit is set to 0, which means no limit.
            Try
                max_acc_dia_4 = CInt(lector.Item("Numero_Accesos_maximos_dia"))
            Catch ex As Exception
                max_acc_dia_4 = 0
            End Try

            Try
                ' Grace days extend the end date: a limit on day D with 3 grace days is accepted
                ' through D+3 and refused from D+4. A null here throws in CInt and leaves the date
                ' as read. On Date.MaxValue any positive AddDays overflows and is caught, so the
                ' date stays open.
                dias_fuera_fecha = CInt(lector.Item("pases_fuera_fecha"))

                fecha_limite4 = fecha_limite4.AddDays(dias_fuera_fecha)
            Catch ex As Exception
                'no hace falta hacer nada
            End Try

            Try
                max_acc_mes_4 = CInt(lector.Item("Numero_Accesos_maximos_mes"))
            Catch ex As Exception
                max_acc_mes_4 = 0
            End Try

            pass_usu_term4 = CStr(lector.Item("password"))

            Try
                textcompro2.Text = Convert.ToString(lector.Item("nombre")) & " " & Convert.ToString(lector.Item("apellidos"))

                nom_usu_term4 = Convert.ToString(lector.Item("nombre")) & " " & Convert.ToString(lector.Item("apellidos"))
                id_usu_term4 = xSearch

            Catch ex As Exception
                ' On failure id_usu_term4 keeps its earlier value, and later branches can still
                ' set the result to True.
                CodeSearch4 = False
            End Try

            ' None of these reads has its own Try, so a null in HORARIO or in any azN/hzN column
            ' throws to the outer handler, which closes the reader and connection and rethrows.
            nhorariora = CInt(lector.Item("HORARIO"))

            siaccz1 = CInt(lector.Item("az1"))
            haccz1 = CStr(lector.Item("hz1"))

            siaccz2 = CInt(lector.Item("az2"))
            haccz2 = CStr(lector.Item("hz2"))
            siaccz3 = CInt(lector.Item("az3"))
            haccz3 = CStr(lector.Item("hz3"))

            siaccz4 = CInt(lector.Item("az4"))
            haccz4 = CStr(lector.Item("hz4"))
            siaccz5 = CInt(lector.Item("az5"))
            haccz5 = CStr(lector.Item("hz5"))

            siaccz6 = CInt(lector.Item("az6"))
            haccz6 = CStr(lector.Item("hz6"))


            siaccz7 = CInt(lector.Item("az7"))
            haccz7 = CStr(lector.Item("hz7"))
            siaccz8 = CInt(lector.Item("az8"))
            haccz8 = CStr(lector.Item("hz8"))

            siaccz9 = CInt(lector.Item("az9"))
            haccz9 = CStr(lector.Item("hz9"))


            siaccz10 = CInt(lector.Item("az10"))
            haccz10 = CStr(lector.Item("hz10"))
            siaccz11 = CInt(lector.Item("az11"))
            haccz11 = CStr(lector.Item("hz11"))

            siaccz12 = CInt(lector.Item("az12"))
            haccz12 = CStr(lector.Item("hz12"))

            siaccz13 = CInt(lector.Item("az13"))
            haccz13 = CStr(lector.Item("hz13"))
            siaccz14 = CInt(lector.Item("az14"))
            haccz14 = CStr(lector.Item("hz14"))
            siaccz15 = CInt(lector.Item("az15"))
            haccz15 = CStr(lector.Item("hz15"))
            ' The activo check runs first, so an inactive user is refused before the end date or
            ' anti-passback is looked at.
            esta_activo = CInt(lector.Item("activo"))

            APBDF_4 = CStr(lector.Item("apbdf"))

            If esta_activo = 0 Then
                Dim linea1 As String = StringLen20("     USUARIO     ")
                Dim linea2 As String = StringLen20("     INACTIVO    ")
                Dim resultado As Byte
                ' Every refusal in this method makes this same output call before sending both
                ' display lines as one string.
                resultado = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                resultado = KBIOMAXctl4.WriteDisplay(linea1 + linea2)

                ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " + nom_usu_term4 + " a las " + Now.TimeOfDay.ToString
                CodeSearch4 = False
                b4enprocesoa3 = True
            Else
                ' Only the date is compared, so the end day itself is still accepted.
                If fecha_limite4 < Now.Date Then
                    Dim linea1 As String = StringLen20("   FECHA DE BAJA   ")
                    Dim linea2 As String = StringLen20("    SOBREPASADA    ")
                    Dim resultado As Byte
                    resultado = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                    resultado = KBIOMAXctl4.WriteDisplay(linea1 + linea2)

                    ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " + nom_usu_term4 + " a las " + Now.TimeOfDay.ToString
                    CodeSearch4 = False
                    b2enprocesoa4 = True

                Else

                    ' With anti-passback off, tipo4 is forced to "Fichaje", so even a check
                    ' request records a punch.
                    If My.Settings.act_antipassback = "1" Then
                        Dim puerta_actual_fichaje As String
                        puerta_actual_fichaje = ""

                        ' puerta4 is an Integer, so comparing it with "0" and with 0 both test for
                        ' door zero.
                        If puerta4 <> "0" And puerta4 <> 0 Then

                            ' The es1–es15 text of the door decides its direction. A door outside
                            ' 1–15 leaves puerta_actual_fichaje empty, so none of the checks below match and
                            ' access is accepted.
                            Select Case puerta4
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

                            ' An entry door while the stored state is "D" is refused.
                            If puerta_actual_fichaje = "E" And APBDF_4 = "D" Then
                                Dim linea1 As String = StringLen20("USTED YA ESTA DENTRO")
                                Dim linea2 As String = StringLen20("  DEBE SALIR ANTES  ")
                                Dim resultado As Byte
                                resultado = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                                resultado = KBIOMAXctl4.WriteDisplay(linea1 + linea2)

                                ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " + nom_usu_term4 + " a las " + Now.TimeOfDay.ToString

                                CodeSearch4 = False
                                b2enprocesoa4 = True

                            ElseIf puerta_actual_fichaje = "S" And APBDF_4 = "F" Then


                                Dim linea1 As String = StringLen20(" USTED YA ESTA FUERA")
                                Dim linea2 As String = StringLen20("  DEBE ENTRAR ANTES ")
                                Dim resultado As Byte
                                resultado = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                                resultado = KBIOMAXctl4.WriteDisplay(linea1 + linea2)

                                ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " + nom_usu_term4 + " a las " + Now.TimeOfDay.ToString
                                CodeSearch4 = False
                                b2enprocesoa4 = True

                            ElseIf (My.Settings.aforo_max <> 0) And (Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max) And puerta_actual_fichaje = "E" Then

                                Dim linea1 As String = StringLen20("  ACCESO DENEGADO   ")
                                Dim linea2 As String = StringLen20("AFORO MAX. ALCANZADO")

                                Dim resultado As Byte
                                resultado = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                                resultado = KBIOMAXctl4.WriteDisplay(linea1 + linea2)

                                ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " + nom_usu_term4 + " a las " + Now.TimeOfDay.ToString

                                ' Unlike the other refusals, this one is also written as a
                                ' notification.
                                insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " + nom_usu_term4 + " a las " + Now.TimeOfDay.ToString, "0")

                                CodeSearch4 = False
                                b2enprocesoa4 = True
                            Else
                                CodeSearch4 = True
                                Select Case tipo4
                                    Case Is = "Comprobacion"
                                        ' In check mode no punch is recorded and the loop goes on
                                        ' reading.
                                        GroupBox1.Visible = True
                                    Case Else
                                        acc_4_ok = True
                                        ' The reader and connection are closed after
                                        ' anotar_fichaje4 returns, and then the method returns
                                        ' True.
                                        anotar_fichaje4(xSearch)
                                        lector.Close()
                                        dbCon.Close()
                                        Exit Function
                                End Select

                            End If
                        Else
                            ' With door 0, the same acceptance runs without any direction or
                            ' capacity check.
                            CodeSearch4 = True
                            Select Case tipo4
                                Case Is = "Comprobacion"
                                    GroupBox1.Visible = True
                                Case Else
                                    acc_4_ok = True
                                    anotar_fichaje4(xSearch)
                                    lector.Close()
                                    dbCon.Close()
                                    Exit Function
                            End Select

                        End If

                    Else
                        CodeSearch4 = True
                        tipo4 = "Fichaje"
                        acc_4_ok = True
                        anotar_fichaje4(xSearch)
                        dbCon.Close()
                        Exit Function

                    End If
                End If
            End If
        End While
        Catch ex As Exception
            ' Any exception inside the loop closes the reader and connection, then reaches the
            ' caller unchanged.
            lector.Close()
            dbCon.Close()
            Throw
        End Try

        ' This point is reached only when no punch was recorded. The result is False after a
        ' refusal or an unknown id, and True after check mode.
        lector.Close()
        lector = Nothing
        dbCon.Close()

    End Function

End Class
