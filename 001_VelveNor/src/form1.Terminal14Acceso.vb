' Checks a user presented at terminal 14 against the usuarios table and then refuses or grants the
' access. CodeSearch14 reads state the caller must set first (id_usu_term14, tipo14, puerta14) and
' fills the form-level fields below with the user's limits, image, password, name and schedule.
' Refusals are tested in a fixed order: inactive, past the end date, then direction and capacity
' rules when the antipassback setting is on. Each refusal sends the same KBIOMAXctl14 output call
' plus a message to the terminal display and updates the status bar. A grant either shows
' GroupBox1 for a "Comprobacion" request or records the pass through anotar_fichaje14.
Imports System
Imports MySql.Data
Imports MySql.Data.MySqlClient

Imports KNet.Classes
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True just before anotar_fichaje14 is called on a grant; no path in CodeSearch14
    ''' resets it.
    ''' </summary>
    Dim acc_14_ok As Boolean
    ''' <summary>
    ''' The user's apbdf column as read. The antipassback checks compare it with "D" and "F".
    ''' </summary>
    Dim APBDF_14 As String
    Public imagen_u_t_14() As Byte
    ''' <summary>
    ''' End date after the pases_fuera_fecha extension. The expiry check compares it with today's
    ''' date.
    ''' </summary>
    Dim fecha_limite14 As Date
    ''' <summary>
    ''' Set to True on every refusal branch and on none of the grant branches.
    ''' </summary>
    Dim b2enprocesoa14 As Boolean
    Dim tipo14 As String
    ''' <summary>
    ''' Set to 0 when the column cannot be converted. The month limit below follows the same rule.
    ''' </summary>
    Dim max_acc_dia_14 As Integer
    Dim max_acc_mes_14 As Integer
    Dim nom_usu_term14 As String
    Dim id_usu_term14 As String
    Dim pass_usu_term14 As String
    Dim puerta14 As String

    ''' <summary>
    ''' Returns True only on a grant. The result stays at its default False when no row matches,
    ''' when the query fails or when a refusal is taken. Apart from the "----" case, the lookup uses
    ''' xSearch, not id_usu_term14, and id_usu_term14 is overwritten with xSearch once the name is
    ''' read.
    ''' </summary>
    Private Function CodeSearch14(ByVal xSearch As String, ByVal nombre As String) As Boolean
        Dim dias_fuera_fecha As Integer
        ' An unidentified user gets a name but no database lookup, so the function returns False.
        If id_usu_term14 = "----" Then
            nom_usu_term14 = "Usuario No Identificado"

        Else
            ' Closes the shared connection first, so Open below starts from a closed state even if
            ' an earlier call left it open.
            If dbCon Is Nothing = False Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim sqlCommand As MySqlCommand = New MySqlCommand()
            sqlCommand.Connection = dbCon
            sqlCommand.CommandText = "SELECT * FROM usuarios where id = @id"
            ' The id is passed as a parameter rather than concatenated into the SQL text.
            sqlCommand.Parameters.AddWithValue("@id", xSearch)
            sqlCommand.CommandType = CommandType.Text
            Dim reader As IDataReader
            Try
                reader = sqlCommand.ExecuteReader

            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()


                ' A failed query is logged, the connection is closed, and the function returns False.
                Exit Function
            End Try

            ' Every grant that records a pass exits from inside the loop. Refusals and
            ' "Comprobacion" grants fall through to the next row.
            While reader.Read()
                Try
                    ' A NULL limit (no end date) becomes the maximum Date, so such a user is
                    ' never refused as expired.
                    fecha_limite14 = (CDate(reader("fecha_limite")))
                Catch ex As Exception
                    fecha_limite14 = Date.MaxValue
                End Try
                Try
                    ' On failure the limit is set to 0, which means no limit.
                    max_acc_dia_14 = CInt(reader("Numero_Accesos_maximos_dia"))
                Catch ex As Exception
                    max_acc_dia_14 = 0
                End Try
                Try

                    ' Extends the end date by a number of grace days. For example, a limit of the
                    ' 10th with 3 days becomes the 13th, so the pass is still allowed on the 13th
                    ' and refused from the 14th. If the column is NULL, the conversion throws and
                    ' the limit stays unchanged.
                    dias_fuera_fecha = CInt(reader("pases_fuera_fecha"))
                    fecha_limite14 = fecha_limite14.AddDays(dias_fuera_fecha)
                Catch ex As Exception
                End Try
                Try
                    max_acc_mes_14 = CInt(reader("Numero_Accesos_maximos_mes"))
                Catch ex As Exception
                    max_acc_mes_14 = 0
                End Try
                Try
                    ' Nothing when the column is NULL or not a byte array.
                    imagen_u_t_14 = CType(reader("imagen"), Byte())
                Catch ex As Exception
                    imagen_u_t_14 = Nothing
                End Try

                ' No Try wraps this read, so a NULL password raises out of CodeSearch14 instead of
                ' falling back to a value.
                pass_usu_term14 = CStr(reader("password"))

                Try
                    textcompro2.Text = Convert.ToString(reader("nombre")) & " " & Convert.ToString(reader("apellidos"))
                    nom_usu_term14 = Convert.ToString(reader("nombre")) & " " & Convert.ToString(reader("apellidos"))
                    id_usu_term14 = xSearch

                Catch ex As Exception
                    ' Sets the result to False but does not leave the loop, so the checks below
                    ' still run.
                    CodeSearch14 = False
                End Try
                ' The schedule number and the fifteen zone pairs (an az integer and an hz string)
                ' are copied into form-level fields, which hold this user's values once the call
                ' returns.
                nhorariora = CInt(reader("HORARIO"))
                siaccz1 = CInt(reader("az1"))
                haccz1 = CStr(reader("hz1"))
                siaccz2 = CInt(reader("az2"))
                haccz2 = CStr(reader("hz2"))
                siaccz3 = CInt(reader("az3"))
                haccz3 = CStr(reader("hz3"))
                siaccz4 = CInt(reader("az4"))
                haccz4 = CStr(reader("hz4"))
                siaccz5 = CInt(reader("az5"))
                haccz5 = CStr(reader("hz5"))
                siaccz6 = CInt(reader("az6"))
                haccz6 = CStr(reader("hz6"))
                siaccz7 = CInt(reader("az7"))
                haccz7 = CStr(reader("hz7"))
                siaccz8 = CInt(reader("az8"))
                haccz8 = CStr(reader("hz8"))
                siaccz9 = CInt(reader("az9"))
                haccz9 = CStr(reader("hz9"))
                siaccz10 = CInt(reader("az10"))
                haccz10 = CStr(reader("hz10"))
                siaccz11 = CInt(reader("az11"))
                haccz11 = CStr(reader("hz11"))
                siaccz12 = CInt(reader("az12"))
                haccz12 = CStr(reader("hz12"))
                siaccz13 = CInt(reader("az13"))
                haccz13 = CStr(reader("hz13"))
                siaccz14 = CInt(reader("az14"))
                haccz14 = CStr(reader("hz14"))
                siaccz15 = CInt(reader("az15"))
                haccz15 = CStr(reader("hz15"))


                ' The inactive test comes first, so an inactive user is refused even when the end
                ' date and antipassback rules would allow the pass.
                Dim act_14 As Integer = CInt(reader("activo"))
                APBDF_14 = CStr(reader("apbdf"))
                If act_14 = 0 Then
                    Dim DISCARD As Byte
                    Dim resp1 As String = KimLib01.StringLen20("     USUARIO     ")
                    Dim resp2 As String = KimLib01.StringLen20("     INACTIVO    ")

                    DISCARD = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                    DISCARD = KBIOMAXctl14.WriteDisplay(resp1 + resp2)

                    Me.ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term14 & " a las " & Now.TimeOfDay.ToString
                    CodeSearch14 = False
                    b2enprocesoa14 = True

                ElseIf fecha_limite14 < Now.Date Then
                    Dim DISCARD As Byte
                    Dim resp1 As String = KimLib01.StringLen20("   FECHA DE BAJA   ")
                    Dim resp2 As String = KimLib01.StringLen20("    SOBREPASADA    ")

                    DISCARD = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                    DISCARD = KBIOMAXctl14.WriteDisplay(resp1 + resp2)

                    Me.ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term14 & " a las " & Now.TimeOfDay.ToString
                    CodeSearch14 = False
                    b2enprocesoa14 = True

                ElseIf My.Settings.act_antipassback = "1" Then
                    Dim puerta_actual_fichaje As String = ""
                    ' Both tests are needed: "0" is caught as text, while values such as "00" pass
                    ' the text test and are caught by the numeric one. A non-numeric puerta14
                    ' makes CDbl throw.
                    If (puerta14 <> "0" And CDbl(puerta14) <> 0) Then
                        ' Only doors 1 to 15 have a direction box. Any other door leaves puerta_actual_fichaje
                        ' empty, so none of the refusals below can match and access is granted.
                        Select Case puerta14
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
                        ' An entry at a door marked "E" is refused when the user's state is "D";
                        ' an exit at an "S" door is refused when the state is "F".
                        If puerta_actual_fichaje = "E" And APBDF_14 = "D" Then
                            Dim DISCARD As Byte
                            Dim resp1 As String = KimLib01.StringLen20("USTED YA ESTA DENTRO")
                            Dim resp2 As String = KimLib01.StringLen20("  DEBE SALIR ANTES  ")

                            DISCARD = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                            DISCARD = KBIOMAXctl14.WriteDisplay(resp1 + resp2)
                            ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term14 & " a las " & Now.TimeOfDay.ToString
                            CodeSearch14 = False
                            b2enprocesoa14 = True
                        ElseIf puerta_actual_fichaje = "S" And APBDF_14 = "F" Then
                            Dim DISCARD As Byte
                            Dim resp1 As String = KimLib01.StringLen20(" USTED YA ESTA FUERA")
                            Dim resp2 As String = KimLib01.StringLen20("  DEBE ENTRAR ANTES ")

                            DISCARD = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                            DISCARD = KBIOMAXctl14.WriteDisplay(resp1 + resp2)
                            ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term14 & " a las " & Now.TimeOfDay.ToString
                            CodeSearch14 = False
                            b2enprocesoa14 = True
                        ElseIf My.Settings.aforo_max <> 0 And (Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max) And puerta_actual_fichaje = "E" Then
                            Dim DISCARD As Byte
                            Dim resp1 As String = KimLib01.StringLen20("  ACCESO DENEGADO   ")
                            Dim resp2 As String = KimLib01.StringLen20("AFORO MAX. ALCANZADO")

                            DISCARD = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                            DISCARD = KBIOMAXctl14.WriteDisplay(resp1 + resp2)
                            ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term14 & " a las " & Now.TimeOfDay.ToString
                            insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term14 & " a las " & Now.TimeOfDay.ToString, "0")
                            CodeSearch14 = False
                            b2enprocesoa14 = True
                        Else
                            CodeSearch14 = True
                            ' A "Comprobacion" request only shows GroupBox1 and records nothing.
                            ' Any other tipo14 records the pass and closes the reader and
                            ' connection before leaving.
                            Select Case tipo14
                                Case "Comprobacion"
                                    GroupBox1.Visible = True
                                Case Else

                                    acc_14_ok = True
                                    anotar_fichaje14(CInt(xSearch))
                                    reader.Close()
                                    dbCon.Close()
                                    Exit Function
                            End Select
                        End If
                    Else
                        ' When the door is 0, the direction and capacity checks are skipped and
                        ' the access is granted outright.
                        CodeSearch14 = True
                        Select Case tipo14
                            Case "Comprobacion"
                                GroupBox1.Visible = True
                            Case Else

                                acc_14_ok = True
                                anotar_fichaje14(CInt(xSearch))
                                reader.Close()
                                dbCon.Close()
                                Exit Function
                        End Select
                    End If
                Else
                    CodeSearch14 = True
                    ' With antipassback off, tipo14 is forced to "Fichaje", so even a
                    ' "Comprobacion" request is recorded. This path closes the connection but not
                    ' the reader.
                    tipo14 = "Fichaje"

                    acc_14_ok = True
                    anotar_fichaje14(CInt(xSearch))
                    Me.dbCon.Close()
                    Exit Function
                End If


            End While
            ' Reached when no row matched, after a refusal, or after a "Comprobacion" grant. The
            ' connection is closed on each of these paths.
            reader.Close()
            reader = Nothing


            dbCon.Close()


        End If

    End Function
End Class
