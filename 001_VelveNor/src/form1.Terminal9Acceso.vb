' Checks a credential read at terminal 9 against its user record in the MySQL usuarios table, then
' either refuses it on the terminal or lets it through. CodeSearch9 loads the record into
' form-level fields: limits, end date, photo, password, zone flags and hours, and passback state.
' It then tests, in order, the active flag, the end date plus grace days and, when anti-passback
' is on, the door direction and the occupancy cap. Each refusal writes a two-line message through
' KBIOMAXctl9, updates the status bar and sets b2enprocesoa9. A grant either shows GroupBox1 for a
' check-only request or sets acc_9_ok and hands the id to anotar_fichaje9.
Imports System.Net.Mail
Imports System.Net.Dns
Imports MySql.Data
Imports MySql.Data.MySqlClient


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True only on a grant that is recorded through anotar_fichaje9; nothing in this method
    ''' resets it.
    ''' </summary>
    Private acc_9_ok As Boolean
    ''' <summary>
    ''' Passback state from the apbdf column: with D an entry door is refused, and with F an exit
    ''' door is refused.
    ''' </summary>
    Private APBDF_9 As String
    ''' <summary>
    ''' Photo bytes of the user, or Nothing when the column cannot be read as a byte array.
    ''' </summary>
    Public imagen_u_t_9() As Byte
    ''' <summary>
    ''' End date already extended by the user's grace days, and compared against today's date only.
    ''' </summary>
    Private fecha_limite9 As Date

    ''' <summary>
    ''' Set True by every refusal branch in CodeSearch9; grants leave it as it was.
    ''' </summary>
    Private b2enprocesoa9 As Boolean
    ''' <summary>
    ''' Request kind: Comprobacion only shows GroupBox1, and any other value records the pass.
    ''' </summary>
    Private tipo9 As String
    ''' <summary>
    ''' The daily and monthly caps are loaded here but not checked by CodeSearch9.
    ''' </summary>
    Private max_acc_dia_9 As Integer
    Private max_acc_mes_9 As Integer

    Private pass_usu_term9 As String

    ''' <summary>
    ''' Door number as text; 1 to 15 select the direction box es1 to es15, and 0 skips the direction
    ''' and occupancy checks.
    ''' </summary>
    Private puerta9 As String

    ''' <summary>
    ''' True is set only on a grant; the result stays False when id_usu_term9 is the placeholder,
    ''' when the query fails, when no row matches or when a check refuses.
    ''' </summary>
    Private Function CodeSearch9(ByVal xSearch As String, ByVal nombre As String) As Boolean
        Dim activo9 As Integer

        ' The test is on id_usu_term9, not on xSearch; in that case no query runs and only the
        ' display name is set.
        If id_usu_term9 = "----" Then
            nom_usu_term9 = "Usuario No Identificado"
        Else

            Dim dias_fuera_fecha As Integer

            ' The shared connection is closed before being reopened, so each lookup starts from a
            ' fresh Open.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
            cmd.Connection = dbCon
            cmd.CommandText = "SELECT * FROM usuarios where id = @id"
            ' The id goes in as a parameter rather than being pasted into the SQL text.
            cmd.Parameters.AddWithValue("@id", xSearch)
            cmd.CommandType = CommandType.Text

            Dim reader As System.Data.IDataReader
            Try
                reader = cmd.ExecuteReader()
            Catch ex As Exception
                ' A failed query is logged as a notification and ends the call with the default
                ' False.
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()
                Exit Function
            End Try

            ' Grant paths leave on the first row; refusals and check-only grants fall through to
            ' any further row.
            While reader.Read()
                Try
                    ' A null end date (none set) becomes Date.MaxValue, which is never before
                    ' today, so such a user is not refused as past the end date.
                    fecha_limite9 = CDate(reader("fecha_limite"))
                Catch exa As Exception
                    fecha_limite9 = Date.MaxValue
                End Try

                Try
                    ' A failed limit read here and below sets the limit to 0, which means no
                    ' limit.
                    max_acc_dia_9 = CInt(reader("Numero_Accesos_maximos_dia"))
                Catch exc As Exception
                    max_acc_dia_9 = 0
                End Try

                Try
                    ' Example: an end date of 10 March with 3 grace days becomes 13 March, and the
                    ' user is refused from 14 March. On Date.MaxValue, a positive AddDays throws
                    ' and the empty Catch keeps MaxValue. A failed read leaves the date
                    ' unextended.
                    dias_fuera_fecha = CInt(reader("pases_fuera_fecha"))
                    fecha_limite9 = fecha_limite9.AddDays(dias_fuera_fecha)
                Catch exb As Exception

                End Try

                Try
                    max_acc_mes_9 = CInt(reader("Numero_Accesos_maximos_mes"))
                Catch exd As Exception
                    max_acc_mes_9 = 0
                End Try

                Try
                    imagen_u_t_9 = CType(reader("imagen"), Byte())
                Catch exe As Exception
                    imagen_u_t_9 = Nothing
                End Try

                pass_usu_term9 = reader("password") ' contraseña asociada al usuario

                Try
                    textcompro2.Text = Convert.ToString(reader("nombre")) & " " & Convert.ToString(reader("apellidos"))
                    nom_usu_term9 = Convert.ToString(reader("nombre")) & " " & Convert.ToString(reader("apellidos"))
                    id_usu_term9 = xSearch

                Catch ex As Exception
                    ' A failed name read only marks the result False; the checks below still run
                    ' and can set it again.
                    CodeSearch9 = False

                End Try
                ' The schedule and the fifteen zone flags and hours land in form fields that this
                ' method does not read.
                nhorariora = reader("HORARIO")
                'Z1
                siaccz1 = reader("az1")
                haccz1 = CStr(reader("hz1"))

                siaccz2 = reader("az2")
                haccz2 = CStr(reader("hz2"))
                siaccz3 = reader("az3")
                haccz3 = CStr(reader("hz3"))
                siaccz4 = reader("az4")
                haccz4 = CStr(reader("hz4"))
                siaccz5 = reader("az5")
                haccz5 = CStr(reader("hz5"))
                siaccz6 = reader("az6")
                haccz6 = CStr(reader("hz6"))
                siaccz7 = reader("az7")
                haccz7 = CStr(reader("hz7"))
                siaccz8 = reader("az8")
                haccz8 = CStr(reader("hz8"))
                siaccz9 = reader("az9")
                haccz9 = CStr(reader("hz9"))
                siaccz10 = reader("az10")
                haccz10 = CStr(reader("hz10"))

                siaccz11 = reader("az11")
                haccz11 = CStr(reader("hz11"))
                siaccz12 = reader("az12")
                haccz12 = CStr(reader("hz12"))
                siaccz13 = reader("az13")
                haccz13 = CStr(reader("hz13"))
                siaccz14 = reader("az14")
                haccz14 = CStr(reader("hz14"))

                siaccz15 = reader("az15")
                haccz15 = CStr(reader("hz15"))


                activo9 = reader("activo")


                APBDF_9 = CStr(reader("apbdf"))

                ' The active flag is tested first, so an inactive user past the end date sees the
                ' inactive message.
                If activo9 = 0 Then

                    Dim st1, st2 As String
                    Dim resultado As Byte
                    ' Each refusal passes two message halves through StringLen20 and sends them
                    ' joined to the terminal display, after the same output call.
                    st1 = StringLen20("     USUARIO     ")
                    st2 = StringLen20("     INACTIVO    ")
                    resultado = KBIOMAXctl9.ActivateDigitalOutput(03, 5)
                    resultado = KBIOMAXctl9.WriteDisplay(st1 + st2)
                    ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term9 & " a las " & Now.TimeOfDay.ToString
                    CodeSearch9 = False
                    b2enprocesoa9 = True

                ElseIf fecha_limite9 < Now.Date Then

                    Dim st1, st2 As String
                    Dim resultado As Byte
                    st1 = StringLen20("   FECHA DE BAJA   ")
                    st2 = StringLen20("    SOBREPASADA    ")
                    resultado = KBIOMAXctl9.ActivateDigitalOutput(03, 5)
                    resultado = KBIOMAXctl9.WriteDisplay(st1 + st2)
                    ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term9 & " a las " & Now.TimeOfDay.ToString
                    CodeSearch9 = False
                    b2enprocesoa9 = True


                Else

                    'cuando la aplicacion exige antipassback
                    If My.Settings.act_antipassback = "1" Then
                        Dim puerta_actual_fichaje As String = ""

                        ' For door 0, access is granted straight away without any passback or
                        ' occupancy test.
                        If ((puerta9 <> "0") And (puerta9 <> 0)) Then
                            ' Doors 1 to 15 read their direction from es1 to es15. Any other value
                            ' leaves puerta_actual_fichaje empty, so neither the passback nor the occupancy
                            ' refusal can match and access is granted.
                            Select Case puerta9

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

                            ' The door direction E or S is set against the user's state, so the
                            ' same direction cannot be used twice in a row.
                            If puerta_actual_fichaje = "E" And APBDF_9 = "D" Then

                                Dim st1, st2 As String
                                Dim resultado As Byte
                                st1 = StringLen20("USTED YA ESTA DENTRO")
                                st2 = StringLen20("  DEBE SALIR ANTES  ")
                                resultado = KBIOMAXctl9.ActivateDigitalOutput(03, 5)
                                resultado = KBIOMAXctl9.WriteDisplay(st1 + st2)
                                ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term9 & " a las " & Now.TimeOfDay.ToString
                                CodeSearch9 = False
                                b2enprocesoa9 = True

                            ElseIf puerta_actual_fichaje = "S" And APBDF_9 = "F" Then

                                Dim st1, st2 As String
                                Dim resultado As Byte
                                st1 = StringLen20(" USTED YA ESTA FUERA")
                                st2 = StringLen20("  DEBE ENTRAR ANTES ")
                                resultado = KBIOMAXctl9.ActivateDigitalOutput(03, 5)
                                resultado = KBIOMAXctl9.WriteDisplay(st1 + st2)
                                ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term9 & " a las " & Now.TimeOfDay.ToString
                                CodeSearch9 = False
                                b2enprocesoa9 = True

                            ElseIf (My.Settings.aforo_max <> 0) And (Int(CObj(ult_Acceso.af_act.Text)) >= My.Settings.aforo_max) And (puerta_actual_fichaje = "E") Then
                                Dim st1, st2 As String
                                Dim resultado As Byte
                                st1 = StringLen20("  ACCESO DENEGADO   ")
                                st2 = StringLen20("AFORO MAX. ALCANZADO")
                                resultado = KBIOMAXctl9.ActivateDigitalOutput(03, 5)
                                resultado = KBIOMAXctl9.WriteDisplay(st1 + st2)
                                ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term9 & " a las " & Now.TimeOfDay.ToString
                                Me.insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term9 & " a las " & Now.TimeOfDay.ToString, "0")
                                CodeSearch9 = False
                                b2enprocesoa9 = True
                            Else


                                'Todo correcto dejamos pasar.
                                CodeSearch9 = True

                                ' A check-only request shows GroupBox1 and records nothing, then
                                ' keeps reading rows.
                                Select Case tipo9
                                    Case "Comprobacion"
                                        GroupBox1.Visible = True
                                    Case Else
                                        acc_9_ok = True
                                        anotar_fichaje9(xSearch)
                                        ' The reader and connection are closed here because Exit
                                        ' Function skips the cleanup at the end.
                                        reader.Close()
                                        dbCon.Close()
                                        Exit Function
                                End Select

                            End If
                        Else

                            'Todo correcto dejamos pasar.
                            CodeSearch9 = True

                            Select Case tipo9
                                Case "Comprobacion"
                                    GroupBox1.Visible = True
                                Case Else
                                    acc_9_ok = True
                                    anotar_fichaje9(xSearch)
                                    reader.Close()
                                    dbCon.Close()
                                    Exit Function
                            End Select
                        End If
                    Else
                        ' With anti-passback off, tipo9 is overwritten with Fichaje, so even a
                        ' check-only request records the pass.
                        CodeSearch9 = True
                        tipo9 = "Fichaje"
                        acc_9_ok = True
                        anotar_fichaje9(xSearch)
                        dbCon.Close()
                        Exit Function
                    End If

                End If
            End While
            ' Reached after no match, after a refusal or after a check-only grant.
            reader.Close()
            reader = Nothing
            dbCon.Close()
        End If
    End Function

End Class
