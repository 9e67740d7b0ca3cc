' Decides whether a user identified at terminal 8 may pass. It looks up the user's row in usuarios
' over the shared connection dbCon and copies the row's limits, image, password, schedule, zone
' pairs and antipassback state into form fields. It then refuses in a fixed order: inactive
' account, end date plus grace days passed, and, only when antipassback is enabled, a repeated
' entry or exit, then full capacity at an entry door. Each refusal writes two padded lines to the
' KBIOMAXctl8 display, calls ActivateDigitalOutput(3, 5), shows a status message, returns False
' and sets b2enprocesoa8. A grant either records the access through anotar_fichaje8 or, when tipo8
' is "Comprobacion", shows GroupBox1 instead.
Imports System.Net.NetworkInformation
Imports System.Net.WebRequestMethods
Imports System
Imports System.Math
Imports System.Data
Imports System.Net.Mail
Imports Microsoft.VisualBasic
Imports System.Management
Imports MySql.Data.MySqlClient.MySqlConnection
Imports KNet.BioNet

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only on the granting paths, just before anotar_fichaje8 records the access.
    ''' </summary>
    Dim acc_8_ok As Boolean
    ''' <summary>
    ''' Antipassback state read from column apbdf. "D" blocks another entry at an "E" door, and "F"
    ''' blocks another exit at an "S" door.
    ''' </summary>
    Dim APBDF_8 As String
    ''' <summary>
    ''' Image bytes of the user found. Set to Nothing when the column can't be read, for example a
    ''' null.
    ''' </summary>
    Public imagen_u_t_8() As Byte
    ''' <summary>
    ''' End date of the user, already extended by the grace days once the row is read.
    ''' </summary>
    Dim fecha_limite8 As DateTime


    ''' <summary>
    ''' Set to True on every refusal path in CodeSearch8 and never reset in this file.
    ''' </summary>
    Dim b2enprocesoa8 As Boolean
    ''' <summary>
    ''' "Comprobacion" shows GroupBox1 instead of recording a clocking. Any other value records it.
    ''' When antipassback is off, it is overwritten with "Fichaje".
    ''' </summary>
    Dim tipo8 As String
    ''' <summary>
    ''' Daily access maximum. 0 when the column can't be read.
    ''' </summary>
    Dim max_acc_dia_8 As Integer
    ''' <summary>
    ''' Monthly access maximum. 0 when the column can't be read.
    ''' </summary>
    Dim max_acc_mes_8 As Integer

    ''' <summary>
    ''' Password column of the user found, read without a fallback.
    ''' </summary>
    Dim pass_usu_term8 As String
    ''' <summary>
    ''' Door number as text. "1" to "15" select a matching es box, and "0" skips the antipassback
    ''' and capacity checks.
    ''' </summary>
    Dim puerta8 As String

    ''' <summary>
    ''' Returns True when access is granted. It keeps the default False when the user is
    ''' unidentified, when no row matches xSearch, when the query fails, or when any check refuses.
    ''' </summary>
    Private Function CodeSearch8(ByVal xSearch As String, ByVal nombre As String) As Boolean


        ' The test is on id_usu_term8, not on xSearch. The "----" marker skips the database lookup
        ' entirely, so the result stays False.
        If id_usu_term8 = "----" Then
            nom_usu_term8 = "Usuario No Identificado"
        Else


            ' The connection is closed before it is opened, so Open always starts from a closed
            ' connection, even if an earlier call left it open.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim dbcmd As New MySql.Data.MySqlClient.MySqlCommand
            Dim reader As IDataReader
            dbcmd.Connection = dbCon


            ' The id is passed as a parameter rather than joined into the SQL text.
            dbcmd.CommandText = "SELECT * FROM usuarios where id = @id"
            dbcmd.Parameters.AddWithValue("@id", xSearch)
            dbcmd.CommandType = CommandType.Text

            Try
                ' If the query fails, the error is stored as a notification, the connection is
                ' closed, and control jumps to the end with the result still False.
                reader = dbcmd.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()

                GoTo saltalo
            End Try

            Dim dias_fuera_fecha As Integer
            ' Each granting path leaves through GoTo, so at most one row is granted. Refusals and
            ' the "Comprobacion" path go on reading any further rows.
            Do While reader.Read()

                Dim activo As Integer

                'obtencion fecha d baja del usuario situado
                Try

                    fecha_limite8 = reader("fecha_limite")
                Catch ex As Exception
                    ' A null end date (none set) becomes Date.MaxValue, which is never before today,
                    ' so such a user is not refused as past their end date.
                    fecha_limite8 = Date.MaxValue

                End Try

                'obtencion imagen del usuario
                Try

                    imagen_u_t_8 = reader("imagen")
                Catch ex As Exception
                    imagen_u_t_8 = Nothing
                End Try

                pass_usu_term8 = reader("password")

                ' If this column can't be read, the field is set to 0, which means no limit.
                Try
                    max_acc_dia_8 = reader("Numero_Accesos_maximos_dia")

                Catch ex As Exception
                    max_acc_dia_8 = 0
                End Try




                Try

                    ' Grace days extend the end date, so this read must come after fecha_limite8.
                    ' Example: end date the 10th with dias_fuera_fecha = 3 admits through the 13th and refuses
                    ' from the 14th. If the column can't be read, the date is not extended.
                    dias_fuera_fecha = reader("pases_fuera_fecha")
                    fecha_limite8 = fecha_limite8.AddDays(dias_fuera_fecha)
                Catch ex As Exception

                End Try

                Try
                    max_acc_mes_8 = reader("Numero_Accesos_maximos_mes")

                Catch ex As Exception
                    max_acc_mes_8 = 0
                End Try

                ' The name is built from nombre and apellidos. If that fails, the result is set to
                ' False, but the row is still checked, and a later grant can overwrite that False.
                Try
                    textcompro2.Text = reader("nombre") & " " & reader("apellidos")
                    nom_usu_term8 = reader("nombre") & " " & reader("apellidos")
                    id_usu_term8 = xSearch

                Catch ex As Exception

                    CodeSearch8 = False
                End Try
                ' The schedule and the fifteen az/hz column pairs are copied into form fields as
                ' read, with no fallback.
                nhorariora = reader("HORARIO")

                siaccz1 = reader("az1")

                haccz1 = reader("hz1")

                siaccz2 = reader("az2")

                haccz2 = reader("hz2")

                siaccz3 = reader("az3")

                haccz3 = reader("hz3")

                siaccz4 = reader("az4")

                haccz4 = reader("hz4")

                siaccz5 = reader("az5")

                haccz5 = reader("hz5")

                siaccz6 = reader("az6")

                haccz6 = reader("hz6")

                siaccz7 = reader("az7")

                haccz7 = reader("hz7")

                siaccz8 = reader("az8")

                haccz8 = reader("hz8")

                siaccz9 = reader("az9")

                haccz9 = reader("hz9")

                siaccz10 = reader("az10")

                haccz10 = reader("hz10")

                siaccz11 = reader("az11")

                haccz11 = reader("hz11")

                siaccz12 = reader("az12")

                haccz12 = reader("hz12")

                siaccz13 = reader("az13")

                haccz13 = reader("hz13")

                siaccz14 = reader("az14")

                haccz14 = reader("hz14")

                siaccz15 = reader("az15")

                haccz15 = reader("hz15")

                ' Both activo and apbdf are read before any decision, so APBDF_8 is already set by
                ' the time the antipassback checks use it.
                activo = reader("activo")

                APBDF_8 = reader("apbdf")
                ' An inactive account (activo = 0) is refused before its end date is looked at.
                If activo = 0 Then
                    Dim linea As String
                    Dim texto_display As String

                    linea = "     USUARIO     "
                    ' Each display line passes through StringLen20, and the two results are joined
                    ' into one text for WriteDisplay.
                    texto_display = StringLen20(linea)

                    linea = "     INACTIVO    "
                    texto_display += StringLen20(linea)

                    Dim resultado As Byte

                    resultado = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                    resultado = KBIOMAXctl8.WriteDisplay(texto_display)


                    ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term8 & " a las " & Now.TimeOfDay.ToString
                    CodeSearch8 = False
                    b2enprocesoa8 = True



                Else
                    ' Only the date part of Now is compared, so the user is still admitted on the
                    ' extended end date itself.
                    If fecha_limite8 < Now.Date Then

                        Dim linea As String
                        Dim texto_display As String

                        linea = "   FECHA DE BAJA   "
                        texto_display = StringLen20(linea)

                        linea = "    SOBREPASADA    "
                        texto_display += StringLen20(linea)

                        Dim resultado As Byte

                        resultado = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                        resultado = KBIOMAXctl8.WriteDisplay(texto_display)

                        ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term8 & " a las " & Now.TimeOfDay.ToString
                        CodeSearch8 = False
                        b2enprocesoa8 = True
                    Else
                        'activamos el comprobar antipassback
                        If My.Settings.act_antipassback = "1" Then

                            Dim puerta_actual_fichaje As String
                            puerta_actual_fichaje = ""

                            ' Door "0" skips the sequence and capacity checks. A door outside 1 to
                            ' 15 leaves puerta_actual_fichaje empty, so none of the tests below match and access
                            ' is granted.
                            If Not puerta8 = "0" And Not puerta8 = 0 Then
                                ' The door's es box holds its direction, which the tests below
                                ' expect to be "E" for entry or "S" for exit.
                                Select Case puerta8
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

                                ' The sequence checks come before the capacity check, so a user
                                ' already inside is shown the repeated-entry message, not the
                                ' capacity message.
                                If puerta_actual_fichaje = "E" And APBDF_8 = "D" Then
                                    Dim linea As String
                                    Dim texto_display As String

                                    linea = "USTED YA ESTA DENTRO"
                                    texto_display = StringLen20(linea)

                                    linea = "  DEBE SALIR ANTES  "
                                    texto_display += StringLen20(linea)

                                    Dim resultado As Byte

                                    resultado = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                                    resultado = KBIOMAXctl8.WriteDisplay(texto_display)

                                    ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term8 & " a las " & Now.TimeOfDay.ToString
                                    CodeSearch8 = False
                                    b2enprocesoa8 = True
                                ElseIf puerta_actual_fichaje = "S" And APBDF_8 = "F" Then

                                    Dim linea As String
                                    Dim texto_display As String

                                    linea = " USTED YA ESTA FUERA"
                                    texto_display = StringLen20(linea)

                                    linea = "  DEBE ENTRAR ANTES "
                                    texto_display += StringLen20(linea)


                                    Dim resultado As Byte

                                    resultado = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                                    resultado = KBIOMAXctl8.WriteDisplay(texto_display)

                                    ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term8 & " a las " & Now.TimeOfDay.ToString
                                    CodeSearch8 = False
                                    b2enprocesoa8 = True
                                ElseIf Not My.Settings.aforo_max = 0 And Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max And puerta_actual_fichaje = "E" Then

                                    Dim linea As String
                                    Dim texto_display As String

                                    linea = "  ACCESO DENEGADO   "
                                    texto_display = StringLen20(linea)

                                    linea = "AFORO MAX. ALCANZADO"
                                    texto_display += StringLen20(linea)

                                    Dim resultado As Byte

                                    resultado = KBIOMAXctl8.ActivateDigitalOutput(3, 5)
                                    resultado = KBIOMAXctl8.WriteDisplay(texto_display)
                                    ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term8 & " a las " & Now.TimeOfDay.ToString
                                    ' Only the capacity refusal is also stored as a notification.
                                    ' The other refusals only update the status bar.
                                    insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term8 & " a las " & Now.TimeOfDay.ToString, "0")

                                    CodeSearch8 = False
                                    b2enprocesoa8 = True
                                Else
                                    ' Every check has passed here, so the result becomes True
                                    ' before the mode is chosen.
                                    CodeSearch8 = True
                                    Select Case tipo8

                                        Case "Comprobacion"

                                            ' In check mode nothing is recorded and the loop goes
                                            ' on. The reader and connection are closed after the
                                            ' loop.
                                            GroupBox1.Visible = True
                                        Case Else
                                            acc_8_ok = True
                                            ' anotar_fichaje8 runs while the reader is still open.
                                            ' After it, the reader and then the connection are
                                            ' closed before the jump.
                                            anotar_fichaje8(xSearch)
                                            reader.Close()
                                            dbCon.Close()
                                            GoTo saltalo

                                    End Select

                                End If
                            Else
                                ' Same grant as in the branch above, reached when the door is "0".
                                CodeSearch8 = True
                                Select Case tipo8

                                    Case "Comprobacion"

                                        GroupBox1.Visible = True
                                    Case Else
                                        acc_8_ok = True
                                        anotar_fichaje8(xSearch)
                                        reader.Close()
                                        dbCon.Close()
                                        GoTo saltalo
                                End Select
                            End If
                        Else
                            ' With antipassback disabled, access is always recorded, whatever
                            ' tipo8 held before. Only the connection is closed before the jump.
                            CodeSearch8 = True
                            tipo8 = "Fichaje"
                            acc_8_ok = True
                            anotar_fichaje8(xSearch)
                            dbCon.Close()
                            GoTo saltalo
                        End If

                    End If
                End If

            Loop
            ' Reached when no row matched, after refusals, or after the check-mode path, so the
            ' result here is False unless check mode set True.
            reader.Close()
            reader = Nothing
            dbCon.Close()
        End If
' Common exit for the query failure and for every recorded grant.
saltalo:
    End Function
End Class
