' Validates one user against terminal 12's access rules and either records the passage, shows a
' check panel or refuses it with a message on the terminal display. CodeSearch12 loads the user's
' row from the MySQL usuarios table into the fields below and into form fields declared elsewhere
' in form1. It then applies, in order, the active flag, the limit date, and, only when
' anti-passback is on, the door direction and the maximum occupancy. A granted passage is recorded
' through anotar_fichaje12, and every refusal sets b2enprocesoa12.
Imports System.IO.Ports
Imports System.Data
Imports System.DirectoryServices
Imports System.Drawing.Printing
Imports Knet
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True only when a passage is recorded through anotar_fichaje12, never for a check or a
    ''' refusal.
    ''' </summary>
    Dim acc_12_ok As Boolean
    ''' <summary>
    ''' The user's apbdf column; anti-passback compares it with "D" on an "E" door and with "F" on
    ''' an "S" door.
    ''' </summary>
    Dim APBDF_12 As String
    ''' <summary>
    ''' Photo bytes from the imagen column, or Nothing when the column cannot be cast to a byte
    ''' array.
    ''' </summary>
    Public imagen_u_t_12() As Byte
    Dim fecha_limite12 As Date
    ''' <summary>
    ''' Set True by each refusal branch of CodeSearch12; grants leave it untouched.
    ''' </summary>
    Dim b2enprocesoa12 As Boolean
    ''' <summary>
    ''' "Comprobacion" shows GroupBox1 instead of recording; any other value records the passage.
    ''' </summary>
    Dim tipo12 As String

    ''' <summary>
    ''' The per-day and per-month maximums are loaded here but not compared in this method.
    ''' </summary>
    Dim max_acc_dia_12 As Integer
    Dim max_acc_mes_12 As Integer
    Dim pass_usu_term12 As String
    ''' <summary>
    ''' Door index "1" to "15" picks the es1..es15 label, and "0" skips the door checks.
    ''' </summary>
    Dim puerta12 As String

    ''' <summary>
    ''' Returns True when access is granted or the check passes, and False otherwise, including when
    ''' the query fails or no row matches.
    ''' </summary>
    Private Function CodeSearch12(ByVal xSearch As String, ByVal nombre As String) As Boolean
        Dim resultado As Boolean
        Dim estadoUsuario As Integer
        Dim lector As IDataReader
        Dim diasExtra As Integer
        Dim comando As MySqlCommand
        Dim estadoPuerta As String

        ' The test is on the current terminal user id, not on xSearch, and this branch leaves the
        ' result False.
        If id_usu_term12 = "----" Then
            nom_usu_term12 = "Usuario No Identificado"
        Else
            ' The connection is closed first so that Open always starts from a closed state.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            comando = New MySqlCommand()
            comando.Connection = dbCon
            comando.CommandText = "SELECT * FROM usuarios where id = @id"
            comando.Parameters.AddWithValue("@id", xSearch)
            comando.CommandType = CommandType.Text
            Try
                lector = comando.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString(), "0")
                dbCon.Close()
                ' resultado is still False here, so a failed query counts as a refusal.
                Return resultado
            End Try
            ' Each matching row overwrites the same fields, and a branch that records returns from
            ' inside the loop.
            While lector.Read()
                Try
                    fecha_limite12 = CDate(lector("fecha_limite"))
                Catch ex As Exception
                    ' A NULL limit date (no end date) becomes Date.MaxValue, which is never
                    ' before today, so the user is not rejected as expired.
                    fecha_limite12 = Date.MaxValue
                End Try
                ' If the column cannot be converted, the field is set to 0, which means no
                ' limit.
                Try
                    max_acc_dia_12 = CInt(lector("Numero_Accesos_maximos_dia"))
                Catch ex As Exception
                    max_acc_dia_12 = 0
                End Try
                Try
                    ' Extra days push the limit forward, so a limit of yesterday with
                    ' pases_fuera_fecha = 3 lands two days ahead and is not expired. When the
                    ' limit is Date.MaxValue, a positive AddDays throws, the empty Catch swallows
                    ' it, and the date stays at MaxValue.
                    diasExtra = CInt(lector("pases_fuera_fecha"))
                    fecha_limite12 = fecha_limite12.AddDays(diasExtra)
                Catch ex As Exception
                End Try
                Try
                    max_acc_mes_12 = CInt(lector("Numero_Accesos_maximos_mes"))
                Catch ex As Exception
                    max_acc_mes_12 = 0
                End Try
                Try
                    imagen_u_t_12 = CType(lector("imagen"), Byte())
                Catch ex As Exception
                    imagen_u_t_12 = Nothing
                End Try
                ' This read and the schedule reads below have no Try, so a column that cannot be
                ' converted raises out of the method.
                pass_usu_term12 = CStr(lector("password"))
                Try
                    textcompro2.Text = Convert.ToString(lector("nombre")) & " " & Convert.ToString(lector("apellidos"))
                    nom_usu_term12 = Convert.ToString(lector("nombre")) & " " & Convert.ToString(lector("apellidos"))
                    ' The terminal user id is only taken from xSearch when both name columns
                    ' convert.
                    id_usu_term12 = xSearch
                Catch ex As Exception
                    resultado = False
                End Try
                ' The schedule number and fifteen numbered flag/string pairs are copied into form
                ' fields for use by other code.
                nhorariora = CInt(lector("HORARIO"))
                siaccz1 = CInt(lector("az1"))
                haccz1 = CStr(lector("hz1"))
                siaccz2 = CInt(lector("az2"))
                haccz2 = CStr(lector("hz2"))
                siaccz3 = CInt(lector("az3"))
                haccz3 = CStr(lector("hz3"))
                siaccz4 = CInt(lector("az4"))
                haccz4 = CStr(lector("hz4"))
                siaccz5 = CInt(lector("az5"))
                haccz5 = CStr(lector("hz5"))
                siaccz6 = CInt(lector("az6"))
                haccz6 = CStr(lector("hz6"))
                siaccz7 = CInt(lector("az7"))
                haccz7 = CStr(lector("hz7"))
                siaccz8 = CInt(lector("az8"))
                haccz8 = CStr(lector("hz8"))
                siaccz9 = CInt(lector("az9"))
                haccz9 = CStr(lector("hz9"))
                siaccz10 = CInt(lector("az10"))
                haccz10 = CStr(lector("hz10"))
                siaccz11 = CInt(lector("az11"))
                haccz11 = CStr(lector("hz11"))
                siaccz12 = CInt(lector("az12"))
                haccz12 = CStr(lector("hz12"))
                siaccz13 = CInt(lector("az13"))
                haccz13 = CStr(lector("hz13"))
                siaccz14 = CInt(lector("az14"))
                haccz14 = CStr(lector("hz14"))
                siaccz15 = CInt(lector("az15"))
                haccz15 = CStr(lector("hz15"))
                estadoUsuario = CInt(lector("activo"))
                APBDF_12 = CStr(lector("apbdf"))
                ' The refusal checks run in fixed order, inactive first, then expired, then
                ' anti-passback, so a user who is both inactive and expired is reported as
                ' inactive.
                If estadoUsuario = 0 Then
                    Dim lineaInactivo1 As String = KimLib01.StringLen20("     USUARIO     ")
                    Dim lineaInactivo2 As String = KimLib01.StringLen20("     INACTIVO    ")
                    Dim respInactivo As Byte
                    ' Every refusal branch sends the same output command and writes two lines,
                    ' each padded by StringLen20.
                    respInactivo = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                    respInactivo = KBIOMAXctl12.WriteDisplay(lineaInactivo1 & lineaInactivo2)
                    ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term12 & " a las " & Now.TimeOfDay.ToString()
                    resultado = False
                    b2enprocesoa12 = True
                ElseIf fecha_limite12 < Now.Date Then
                    Dim lineaBaja1 As String = KimLib01.StringLen20("   FECHA DE BAJA   ")
                    Dim lineaBaja2 As String = KimLib01.StringLen20("    SOBREPASADA    ")
                    Dim respBaja As Byte
                    respBaja = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                    respBaja = KBIOMAXctl12.WriteDisplay(lineaBaja1 & lineaBaja2)
                    ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term12 & " a las " & Now.TimeOfDay.ToString()
                    resultado = False
                    b2enprocesoa12 = True
                ElseIf My.Settings.act_antipassback = "1" Then
                    estadoPuerta = ""
                    ' VB's And does not short-circuit, so CDbl(puerta12) is evaluated even when
                    ' puerta12 is "0".
                    If Not puerta12 = "0" And Not CDbl(puerta12) = 0 Then
                        ' An index outside "1" to "15" leaves estadoPuerta empty, which matches no
                        ' refusal rule and so falls through to a grant.
                        Select Case puerta12
                            Case "1"
                                estadoPuerta = es1.Text
                            Case "2"
                                estadoPuerta = es2.Text
                            Case "3"
                                estadoPuerta = es3.Text
                            Case "4"
                                estadoPuerta = es4.Text
                            Case "5"
                                estadoPuerta = es5.Text
                            Case "6"
                                estadoPuerta = es6.Text
                            Case "7"
                                estadoPuerta = es7.Text
                            Case "8"
                                estadoPuerta = es8.Text
                            Case "9"
                                estadoPuerta = es9.Text
                            Case "10"
                                estadoPuerta = es10.Text
                            Case "11"
                                estadoPuerta = es11.Text
                            Case "12"
                                estadoPuerta = es12.Text
                            Case "13"
                                estadoPuerta = es13.Text
                            Case "14"
                                estadoPuerta = es14.Text
                            Case "15"
                                estadoPuerta = es15.Text
                        End Select
                        ' The door's direction label is paired with the user's stored state; for
                        ' example, "E" with "D" refuses a second entry.
                        If estadoPuerta = "E" And APBDF_12 = "D" Then
                            Dim lineaDentro1 As String = KimLib01.StringLen20("USTED YA ESTA DENTRO")
                            Dim lineaDentro2 As String = KimLib01.StringLen20("  DEBE SALIR ANTES  ")
                            Dim respDentro As Byte
                            respDentro = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                            respDentro = KBIOMAXctl12.WriteDisplay(lineaDentro1 & lineaDentro2)
                            ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term12 & " a las " & Now.TimeOfDay.ToString()
                            resultado = False
                            b2enprocesoa12 = True
                        ElseIf estadoPuerta = "S" And APBDF_12 = "F" Then
                            Dim lineaFuera1 As String = KimLib01.StringLen20(" USTED YA ESTA FUERA")
                            Dim lineaFuera2 As String = KimLib01.StringLen20("  DEBE ENTRAR ANTES ")
                            Dim respFuera As Byte
                            respFuera = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                            respFuera = KBIOMAXctl12.WriteDisplay(lineaFuera1 & lineaFuera2)
                            ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term12 & " a las " & Now.TimeOfDay.ToString()
                            resultado = False
                            b2enprocesoa12 = True
                        ElseIf Not My.Settings.aforo_max = 0 And Int(My.Forms.ult_Acceso.af_act.Text) >= My.Settings.aforo_max And estadoPuerta = "E" Then
                            Dim lineaAforo1 As String = KimLib01.StringLen20("  ACCESO DENEGADO   ")
                            Dim lineaAforo2 As String = KimLib01.StringLen20("AFORO MAX. ALCANZADO")
                            Dim respAforo As Byte
                            respAforo = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                            respAforo = KBIOMAXctl12.WriteDisplay(lineaAforo1 & lineaAforo2)
                            ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term12 & " a las " & Now.TimeOfDay.ToString()
                            ' Unlike the other refusals, this one is also stored as a
                            ' notification.
                            Me.insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term12 & " a las " & Now.TimeOfDay.ToString(), "0")
                            resultado = False
                            b2enprocesoa12 = True
                        Else
                            resultado = True
                            ' For a check, the panel is shown and the loop continues, and the
                            ' reader and connection are closed after the loop.
                            Select Case tipo12
                                Case "Comprobacion"
                                    GroupBox1.Visible = True
                                Case Else
                                    acc_12_ok = True
                                    ' CInt(xSearch) requires a numeric id, and the reader and
                                    ' connection are closed before returning True.
                                    anotar_fichaje12(CInt(xSearch))
                                    lector.Close()
                                    dbCon.Close()
                                    Return resultado
                            End Select
                        End If
                    Else
                        resultado = True
                        Select Case tipo12
                            Case "Comprobacion"
                                GroupBox1.Visible = True
                            Case Else
                                acc_12_ok = True
                                anotar_fichaje12(CInt(xSearch))
                                lector.Close()
                                dbCon.Close()
                                Return resultado
                        End Select
                    End If
                Else
                    resultado = True
                    ' With anti-passback off, tipo12 is forced to "Fichaje", so even a check
                    ' request records a passage.
                    tipo12 = "Fichaje"
                    acc_12_ok = True
                    anotar_fichaje12(CInt(xSearch))
                    dbCon.Close()
                    Return resultado
                End If
            End While
            ' The cleanup after the loop is reached when no row matched, after a check, or after a
            ' refusal.
            lector.Close()
            lector = Nothing
            dbCon.Close()
        End If
        Return resultado
    End Function

End Class
