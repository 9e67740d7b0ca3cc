' Checks a user identified at terminal 3 against the MySQL usuarios table and then either rejects
' the attempt or records it. CodeSearch3 first copies the user's row into form fields: limit date,
' photo, access caps, schedule, fifteen zone flags and hours, and inside/outside state. It then
' checks the active flag, then the limit date plus grace days, and, when anti-passback is enabled,
' the door direction and the capacity limit. A rejection writes two display lines to the terminal,
' activates a digital output and updates the status bar. An acceptance either shows GroupBox1 or
' calls anotar_fichaje3, so puerta3 and tipo3 must be set before the call.
Imports KimLib01
Imports System.Data
Imports System.Management
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only on the paths that pass every check and call anotar_fichaje3; this method
    ''' never resets it to False.
    ''' </summary>
    Dim acc_3_ok As Boolean
    ''' <summary>
    ''' Inside/outside state read from the user's apbdf column. "D" blocks a new entry and "F"
    ''' blocks a new exit at an "E" or "S" door.
    ''' </summary>
    Dim APBDF_3 As String
    ''' <summary>
    ''' Photo bytes from the imagen column. The field is set to Nothing when that column cannot be
    ''' read into a byte array.
    ''' </summary>
    Public imagen_u_t_3 As Byte()
    ''' <summary>
    ''' The user's limit date with the pases_fuera_fecha grace days already added. It is compared
    ''' against today's date.
    ''' </summary>
    Dim fecha_limite3 As Date
    'MySQL
    Dim b3enprocesoa3 As Boolean
    ''' <summary>
    ''' Mode of the attempt. "Comprobacion" only shows GroupBox1, while any other value records the
    ''' access; the path without anti-passback forces it to "Fichaje".
    ''' </summary>
    Dim tipo3 As String
    ''' <summary>
    ''' Caps read from the user's row; each becomes 0 when its column cannot be converted.
    ''' </summary>
    Dim max_acc_dia_3, max_acc_mes_3 As Integer

    ''' <summary>
    ''' Door number as text. "1" to "15" select the direction text of es1 to es15, and "0" skips the
    ''' anti-passback and capacity checks.
    ''' </summary>
    Dim puerta3 As String

    ''' <summary>
    ''' Returns True only when the user passes every check. It returns False when the identifier is
    ''' "----", when the query fails, when no row matches, or when a check rejects the user.
    ''' </summary>
    Private Function CodeSearch3(ByVal xSearch As String, ByVal nombre As String) As Boolean


        Dim pase As Integer
        Dim act As Integer
        ' "----" marks an unidentified user, so no database lookup is done and the result stays
        ' False.
        If id_usu_term3 = "----" Then
            nom_usu_term3 = "Usuario No Identificado"
        Else

            Dim oCmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand

            ' The connection is closed first so that Open starts from a closed state even if an
            ' earlier call left it open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            oCmd.Connection = dbCon
            oCmd.CommandText = "SELECT * FROM usuarios where id = @id"
            ' The id is passed as a parameter rather than concatenated into the SQL text.
            oCmd.Parameters.AddWithValue("@id", xSearch)
            oCmd.CommandType = Data.CommandType.Text

            Dim oDtr As IDataReader
            Try
                oDtr = oCmd.ExecuteReader()
            Catch Exce As Exception
                insertar_notificacion("Error " & Exce.ToString, "0")
                dbCon.Close()
                Exit Function
            End Try

            ' Each check below runs inside the loop. A rejection does not leave the loop, so a
            ' later row with the same id would be evaluated too; the accepted paths that record
            ' the access exit at once.
            While oDtr.Read()

                Try
                    ' If the column cannot be converted to a Date, Date.MaxValue is used, so the
                    ' limit-date check can never reject that user.
                    fecha_limite3 = oDtr.Item("fecha_limite")
                Catch ex As Exception
                    fecha_limite3 = Date.MaxValue
                End Try

                Try
                    imagen_u_t_3 = oDtr.Item("imagen")
                Catch ex As Exception
                    imagen_u_t_3 = Nothing
                End Try

                Try
                    max_acc_dia_3 = oDtr.Item("Numero_Accesos_maximos_dia")
                Catch ex As Exception
                    max_acc_dia_3 = 0
                End Try

                Try
                    max_acc_mes_3 = oDtr.Item("Numero_Accesos_maximos_mes")
                Catch ex As Exception
                    max_acc_mes_3 = 0
                End Try

                ' Grace days extend the limit. For example, a limit on the 10th with pase = 2
                ' becomes the 12th, so access is allowed on the 12th and denied on the 13th. With
                ' Date.MaxValue, adding days throws, and the empty Catch keeps the maximum date.
                Try
                    pase = oDtr.Item("pases_fuera_fecha")
                    fecha_limite3 = fecha_limite3.AddDays(pase)
                Catch ex As Exception
                End Try

                pass_usu_term3 = oDtr.Item("password")
                ' If building the name fails, the result is set to False, but the checks below
                ' still run and can set it to True.
                Try
                    textcompro2.Text = oDtr.Item("nombre") & " " & oDtr.Item("apellidos")
                    nom_usu_term3 = oDtr.Item("nombre") & " " & oDtr.Item("apellidos")
                    id_usu_term3 = xSearch
                Catch ex As Exception
                    CodeSearch3 = False
                End Try
                ' Schedule and the fifteen zone permissions with their hours are stored for code
                ' outside this method; unlike the fields above, these reads have no fallback.
                nhorariora = oDtr.Item("HORARIO")
                siaccz1 = oDtr.Item("az1")
                haccz1 = oDtr.Item("hz1")
                siaccz2 = oDtr.Item("az2")
                haccz2 = oDtr.Item("hz2")
                siaccz3 = oDtr.Item("az3")
                haccz3 = oDtr.Item("hz3")
                siaccz4 = oDtr.Item("az4")
                haccz4 = oDtr.Item("hz4")
                siaccz5 = oDtr.Item("az5")
                haccz5 = oDtr.Item("hz5")
                siaccz6 = oDtr.Item("az6")
                haccz6 = oDtr.Item("hz6")
                siaccz7 = oDtr.Item("az7")
                haccz7 = oDtr.Item("hz7")
                siaccz8 = oDtr.Item("az8")
                haccz8 = oDtr.Item("hz8")
                siaccz9 = oDtr.Item("az9")
                haccz9 = oDtr.Item("hz9")
                siaccz10 = oDtr.Item("az10")
                haccz10 = oDtr.Item("hz10")
                siaccz11 = oDtr.Item("az11")
                haccz11 = oDtr.Item("hz11")
                siaccz12 = oDtr.Item("az12")
                haccz12 = oDtr.Item("hz12")
                siaccz13 = oDtr.Item("az13")
                haccz13 = oDtr.Item("hz13")
                siaccz14 = oDtr.Item("az14")
                haccz14 = oDtr.Item("hz14")
                siaccz15 = oDtr.Item("az15")
                haccz15 = oDtr.Item("hz15")
                act = oDtr.Item("activo")
                APBDF_3 = oDtr.Item("apbdf")

                ' An inactive user is rejected before the date and anti-passback checks are made.
                If act = 0 Then
                    Dim lin1 As String
                    Dim lin2 As String
                    Dim resultado As Byte
                    lin1 = StringLen20("     USUARIO     ")
                    lin2 = StringLen20("     INACTIVO    ")
                    resultado = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                    resultado = KBIOMAXctl3.WriteDisplay(lin1 & lin2)
                    Me.ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term3 & " a las " & Now.TimeOfDay.ToString
                    CodeSearch3 = False
                    b3enprocesoa3 = True
                Else

                    ' The comparison is by date only, so access is still allowed on the limit day
                    ' itself.
                    If fecha_limite3 < Now.Date Then
                        Dim lin1 As String
                        Dim lin2 As String
                        Dim resultado As Byte
                        lin1 = StringLen20("   FECHA DE BAJA   ")
                        lin2 = StringLen20("    SOBREPASADA    ")
                        resultado = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                        resultado = KBIOMAXctl3.WriteDisplay(lin1 & lin2)
                        Me.ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term3 & " a las " & Now.TimeOfDay.ToString
                        CodeSearch3 = False
                        b2enprocesoa3 = True
                    ElseIf My.Settings.act_antipassback = "1" Then
                        Dim puerta_actual_fichaje As String = ""
                        ' With door "0" no direction is looked up, and the code goes straight to
                        ' the acceptance branch at the bottom.
                        If puerta3 <> "0" And puerta3 <> 0 Then
                            ' A door number outside 1 to 15 leaves the direction empty, so none of
                            ' the three rejections below can match.
                            Select Case puerta3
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

                            If puerta_actual_fichaje = "E" And APBDF_3 = "D" Then
                                Dim lin1 As String
                                Dim lin2 As String
                                Dim resultado As Byte
                                lin1 = StringLen20("USTED YA ESTA DENTRO")
                                lin2 = StringLen20("  DEBE SALIR ANTES  ")
                                resultado = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                                resultado = KBIOMAXctl3.WriteDisplay(lin1 & lin2)
                                Me.ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term3 & " a las " & Now.TimeOfDay.ToString
                                CodeSearch3 = False
                                b2enprocesoa3 = True
                            ElseIf puerta_actual_fichaje = "S" And APBDF_3 = "F" Then
                                Dim lin1 As String
                                Dim lin2 As String
                                Dim resultado As Byte
                                lin1 = StringLen20(" USTED YA ESTA FUERA")
                                lin2 = StringLen20("  DEBE ENTRAR ANTES ")
                                resultado = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                                resultado = KBIOMAXctl3.WriteDisplay(lin1 & lin2)
                                Me.ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term3 & " a las " & Now.TimeOfDay.ToString
                                CodeSearch3 = False
                                b2enprocesoa3 = True
                            ElseIf My.Settings.aforo_max <> 0 And Int(My.Forms.ult_Acceso.af_act.Text) >= My.Settings.aforo_max And puerta_actual_fichaje = "E" Then
                                Dim lin1 As String
                                Dim lin2 As String
                                Dim resultado As Byte
                                lin1 = StringLen20("  ACCESO DENEGADO   ")
                                lin2 = StringLen20("AFORO MAX. ALCANZADO")
                                resultado = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                                resultado = KBIOMAXctl3.WriteDisplay(lin1 & lin2)
                                Me.ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term3 & " a las " & Now.TimeOfDay.ToString
                                insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term3 & " a las " & Now.TimeOfDay.ToString, "0")
                                CodeSearch3 = False
                                b2enprocesoa3 = True
                            Else
                                CodeSearch3 = True
                                ' In check mode GroupBox1 is shown and nothing is recorded; the
                                ' loop then continues and the method ends through the normal
                                ' cleanup below.
                                Select Case tipo3
                                    Case "Comprobacion"
                                        GroupBox1.Visible = True
                                    Case Else
                                        acc_3_ok = True
                                        anotar_fichaje3(xSearch)
                                        ' The reader and connection are closed here because Exit
                                        ' Function skips the cleanup after the loop.
                                        oDtr.Close()
                                        dbCon.Close()
                                        Exit Function
                                End Select
                            End If
                        Else
                            ' Same acceptance as above, used when the door is "0".
                            CodeSearch3 = True
                            Select Case tipo3
                                Case "Comprobacion"
                                    GroupBox1.Visible = True
                                Case Else
                                    acc_3_ok = True
                                    anotar_fichaje3(xSearch)
                                    oDtr.Close()
                                    dbCon.Close()
                                    Exit Function
                            End Select
                        End If
                    Else
                        ' With anti-passback disabled, a user who passes the active and date
                        ' checks is always recorded, regardless of tipo3.
                        CodeSearch3 = True
                        tipo3 = "Fichaje"
                        acc_3_ok = True
                        anotar_fichaje3(xSearch)
                        dbCon.Close()
                        Exit Function
                    End If
                End If
            End While
            ' Reached when no row matched, after a rejection, or after a check-mode acceptance;
            ' the function result is whatever the loop left.
            oDtr.Close()
            oDtr = Nothing
            dbCon.Close()

        End If
    End Function

End Class
