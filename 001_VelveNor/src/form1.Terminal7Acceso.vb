' Decides whether the user identified at terminal 7 may pass, by loading that user's row from the
' MySQL usuarios table through dbCon and checking it in a fixed order: the active flag, the leave
' date plus grace days, and, when antipassback is on, the door direction against the user's stored
' state and the maximum occupancy. Every refusal drives the KBIOMAXctl7 device with the same
' output call, writes two padded lines to its display and logs to the status bar. Grants in
' fichaje mode go to anotar_fichaje7, while a check-mode grant only shows GroupBox1.
Imports System.Security.Cryptography
Imports System.Char
Imports System.Drawing.Imaging
Imports System.DirectoryServices
Imports Microsoft.Win32
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports NITGEN.SDK.NBioBSP
Imports System.Net.Mail
Imports Interop.NBioBSPCOMLib
Imports System.Security.Permissions
Imports System.Drawing.Printing
Imports System.Web.HttpUtility
Imports KNet

Imports System.Management
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True on each path that grants access; nothing in this file resets it.
    ''' </summary>
    Dim acc_7_ok As Boolean
    ''' <summary>
    ''' The user's stored antipassback state from the apbdf column. "D" and "F" are the values
    ''' compared against the door's direction.
    ''' </summary>
    Dim APBDF_7 As String
    ''' <summary>
    ''' The user's stored image bytes, or Nothing when the imagen column cannot be read.
    ''' </summary>
    Public imagen_u_t_7 As Byte()

    ''' <summary>
    ''' The leave date after the grace days from pases_fuera_fecha have been added.
    ''' </summary>
    Dim fecha_limite7 As DateTime

    ' Declarar si se esta procesando un acceso:
    Dim b2enprocesoa7 As Boolean
    ' declaracion del tipo de terminal (Fichaje / Comprobacion):
    Dim tipo7 As String
    ''' <summary>
    ''' Per-day and per-month access limits, loaded here with 0 as the fallback. This file does not
    ''' check them.
    ''' </summary>
    Dim max_acc_dia_7, max_acc_mes_7 As Integer
    ''' <summary>
    ''' Returns True when access is granted or shown for checking. It is False when the user is
    ''' "----", when no row matches, when the query fails, and on every refusal, because a VB
    ''' function that never assigns its result returns False.
    ''' </summary>
    Private Function CodeSearch7(ByVal xSearch As String, ByVal nombre As String) As Boolean

        ' "----" marks that no user was identified. Only the display name is set, and no query
        ' runs.
        If id_usu_term7 = "----" Then
            ' CASO 1 NO TENEMOS USUARIO IDENTIFICADO
            nom_usu_term7 = "Usuario No Identificado"
        Else ' SI TENEMOS EL USUARIO IDENTIFICADO
            ' abrimos la base de datos
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            ' Closing before opening means the connection always starts this call in a newly
            ' opened state, since Open on a connection that is already open throws.
            dbCon.Open()
            Dim dbComm As MySqlCommand = New MySqlCommand
            dbComm.Connection = dbCon
            dbComm.CommandText = "SELECT * FROM usuarios where id = @id"
            ' The id is sent as a parameter, so its text is never spliced into the SQL.
            dbComm.Parameters.AddWithValue("@id", xSearch)
            dbComm.CommandType = System.Data.CommandType.Text
            Dim reader As System.Data.IDataReader
            Try
                reader = dbComm.ExecuteReader()
            Catch ex As Exception
                ' On a query failure the error is logged, the connection is closed and the method
                ' returns False.
                Call insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()
                Exit Function
            End Try
            ' mientras haga falta leer 
            While reader.Read
                Try
                    fecha_limite7 = reader.Item("fecha_limite")
                Catch ex0 As Exception
                    ' A null date (no leave date) becomes Date.MaxValue, so the leave-date check
                    ' below never refuses the user.
                    fecha_limite7 = Date.MaxValue
                End Try
                Try
                    imagen_u_t_7 = reader.Item("imagen")
                Catch ex0 As Exception
                    imagen_u_t_7 = Nothing
                End Try
                Try
                    ' On a null or non-numeric value the field is set to 0, which means no limit.
                    max_acc_dia_7 = CInt(reader.Item("Numero_Accesos_maximos_dia"))
                Catch ex0 As Exception
                    max_acc_dia_7 = 0
                End Try
                Try
                    ' A null or non-numeric value makes CInt throw, and the limit is left
                    ' unchanged. When the limit is Date.MaxValue, AddDays throws
                    ' ArgumentOutOfRangeException, and the empty catch keeps MaxValue.
                    Dim dias_fuera_fecha As Integer = CInt(reader.Item("pases_fuera_fecha"))
                    fecha_limite7 = fecha_limite7.AddDays(dias_fuera_fecha)
                Catch ex0 As Exception

                End Try
                Try
                    max_acc_mes_7 = CInt(reader.Item("Numero_Accesos_maximos_mes"))
                Catch ex0 As Exception
                    max_acc_mes_7 = 0
                End Try
                ' Kept in pass_usu_term7 for use outside this method.
                pass_usu_term7 = reader.Item("password")
                Try
                    textcompro2.Text = reader.Item("nombre") & " " & reader.Item("apellidos")
                    nom_usu_term7 = reader.Item("nombre") & " " & reader.Item("apellidos")
                    id_usu_term7 = xSearch
                Catch ex1 As Exception
                    ' A failure here sets False but does not stop the method. A later granting
                    ' branch can still overwrite the result with True.
                    CodeSearch7 = False
                End Try
                ' The schedule number, then the access flag and hours for zones 1 to 15, are
                ' copied in pairs into form-level fields. None of these reads has a catch.
                nhorariora = reader.Item("HORARIO")
                siaccz1 = reader.Item("az1")
                haccz1 = reader.Item("hz1")
                siaccz2 = reader.Item("az2")
                haccz2 = reader.Item("hz2")
                siaccz3 = reader.Item("az3")
                haccz3 = reader.Item("hz3")
                siaccz4 = reader.Item("az4")
                haccz4 = reader.Item("hz4")
                siaccz5 = reader.Item("az5")
                haccz5 = reader.Item("hz5")
                siaccz6 = reader.Item("az6")
                haccz6 = reader.Item("hz6")
                siaccz7 = reader.Item("az7")
                haccz7 = reader.Item("hz7")
                siaccz8 = reader.Item("az8")
                haccz8 = reader.Item("hz8")
                siaccz9 = reader.Item("az9")
                haccz9 = reader.Item("hz9")
                siaccz10 = reader.Item("az10")
                haccz10 = reader.Item("hz10")
                siaccz11 = reader.Item("az11")
                haccz11 = reader.Item("hz11")
                siaccz12 = reader.Item("az12")
                haccz12 = reader.Item("hz12")
                siaccz13 = reader.Item("az13")
                haccz13 = reader.Item("hz13")
                siaccz14 = reader.Item("az14")
                haccz14 = reader.Item("hz14")
                siaccz15 = reader.Item("az15")
                haccz15 = reader.Item("hz15")
                ' An activo value of 0 refuses the user before any date or antipassback check.
                Dim esta_activo As Integer = reader.Item("activo")
                APBDF_7 = reader.Item("apbdf")
                If esta_activo = 0 Then
                    Dim nRet As Byte
                    ' Each refusal writes two padded strings as a single display write.
                    Dim xTOT As String = StringLen20("     USUARIO     ")
                    Dim xTOT2 As String = StringLen20("     INACTIVO    ")
                    nRet = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                    nRet = KBIOMAXctl7.WriteDisplay(xTOT & xTOT2)
                    ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term7 & " a las " & Now.TimeOfDay.ToString
                    CodeSearch7 = False
                    ' Every refusal branch sets this flag to True. The granting branches leave it
                    ' untouched.
                    b2enprocesoa7 = True
                ElseIf fecha_limite7 < Now.Date Then
                    Dim nRet As Byte
                    Dim xTOT As String = StringLen20("   FECHA DE BAJA   ")
                    Dim xTOT2 As String = StringLen20("    SOBREPASADA    ")
                    nRet = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                    nRet = KBIOMAXctl7.WriteDisplay(xTOT & xTOT2)

                    ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term7 & " a las " & Now.TimeOfDay.ToString
                    CodeSearch7 = False
                    b2enprocesoa7 = True
                ElseIf My.Settings.act_antipassback = "1" Then
                    Dim puerta_actual_fichaje As String = ""

                    ' Door 0 skips the direction and occupancy checks and goes straight to the
                    ' grant.
                    If puerta7 <> "0" And puerta7 <> 0 Then
                        ' Only door numbers 1 to 15 set puerta_actual_fichaje. Any other value leaves puerta_actual_fichaje empty, and
                        ' no refusal below can match, so access is granted.
                        Select Case puerta7
                            Case "1"
                                ' The esN text boxes hold each door's direction, "E" or "S".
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

                        ' puerta_actual_fichaje is the door's direction and APBDF_7 is the user's stored state. "E"
                        ' with "D" is refused as a repeat entry.
                        If puerta_actual_fichaje = "E" And APBDF_7 = "D" Then
                            ' CODIGO PARA ACCESO DENEGADO SI YA ESTA DENTRO Y REALIZO LO MISMO
                            Dim nRet As Byte
                            Dim xTOT As String = StringLen20("USTED YA ESTA DENTRO")
                            Dim xTOT2 As String = StringLen20("  DEBE SALIR ANTES  ")
                            nRet = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                            nRet = KBIOMAXctl7.WriteDisplay(xTOT & xTOT2)

                            ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term7 & " a las " & Now.TimeOfDay.ToString
                            CodeSearch7 = False
                            b2enprocesoa7 = True
                        ElseIf puerta_actual_fichaje = "S" And APBDF_7 = "F" Then
                            ' CODIGO PARA ACCESO DENEGADO SI YA ESTA FUERA Y REALIZO LO MISMO
                            Dim nRet As Byte
                            Dim xTOT As String = StringLen20(" USTED YA ESTA FUERA")
                            Dim xTOT2 As String = StringLen20("  DEBE ENTRAR ANTES ")
                            nRet = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                            nRet = KBIOMAXctl7.WriteDisplay(xTOT & xTOT2)

                            ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term7 & " a las " & Now.TimeOfDay.ToString
                            CodeSearch7 = False
                            b2enprocesoa7 = True
                        ElseIf Not My.Settings.aforo_max = 0 And Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max And puerta_actual_fichaje = "E" Then
                            ' CODIGO PARA ACCESO DENEGADO SI AFORO LLENO
                            Dim nRet As Byte
                            Dim xTOT As String = StringLen20("  ACCESO DENEGADO   ")
                            Dim xTOT2 As String = StringLen20("AFORO MAX. ALCANZADO")
                            nRet = KBIOMAXctl7.ActivateDigitalOutput(3, 5)
                            nRet = KBIOMAXctl7.WriteDisplay(xTOT & xTOT2)

                            ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term7 & " a las " & Now.TimeOfDay.ToString
                            insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term7 & " a las " & Now.TimeOfDay.ToString, "0")
                            CodeSearch7 = False
                            b2enprocesoa7 = True
                        Else
                            CodeSearch7 = True
                            ' In "Comprobacion" mode the user's data is only shown and nothing is
                            ' recorded, and the loop continues. Any other mode records the passage
                            ' and returns at once, closing the reader and the connection.
                            Select Case tipo7
                                Case "Comprobacion"
                                    GroupBox1.Visible = True
                                Case Else
                                    acc_7_ok = True
                                    Call anotar_fichaje7(xSearch)
                                    reader.Close()
                                    dbCon.Close()
                                    Exit Function
                            End Select
                        End If
                    Else
                        CodeSearch7 = True
                        Select Case tipo7
                            Case "Comprobacion"
                                GroupBox1.Visible = True
                            Case Else
                                acc_7_ok = True
                                Call anotar_fichaje7(xSearch)
                                reader.Close()
                                dbCon.Close()
                                Exit Function
                        End Select
                    End If
                Else
                    ' With antipassback off, the terminal is switched to "Fichaje" mode and every
                    ' active user within the date limit is recorded.
                    CodeSearch7 = True
                    tipo7 = "Fichaje"
                    acc_7_ok = True
                    Call anotar_fichaje7(xSearch)
                    dbCon.Close()
                    Exit Function
                End If
            End While
            ' This point is reached only after a refusal, in check mode, or when no row matched.
            reader.Close()
            reader = Nothing
            dbCon.Close()
        End If
    End Function

    ''' <summary>
    ''' Password read from the user's row.
    ''' </summary>
    Private pass_usu_term7 As String
    ''' <summary>
    ''' The door number for terminal 7, held as text and matched against "1" to "15".
    ''' </summary>
    Private puerta7 As String

End Class
