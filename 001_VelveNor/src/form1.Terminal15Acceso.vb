' CodeSearch15 looks up one user id in the usuarios table and decides whether terminal 15 lets
' that person through. It copies the row into form-level fields that other code shares: limits,
' photo, password, name, zone flags and antipassback mode. Refusals happen when the user is
' inactive, past the end date, breaks antipassback, or the entry door is at maximum occupancy.
' Each refusal drives the KBIOMAXctl15 output and display, sets the status bar, sets
' b2enprocesoa15 and leaves the result False. An admission sets acc_15_ok and calls
' anotar_fichaje15, unless tipo15 is "Comprobacion", in which case only GroupBox1 is shown.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.IO.File
Imports System
Imports System.DirectoryServices
Imports System.Drawing
Imports System.Windows


Partial Public Class form1
    Inherits System.Windows.Forms.Form


    'DECLARACION DE VARIABLES GLOBALES 

    'variables autorizacion acceso 15
    Dim acc_15_ok As Boolean
    ''' <summary>
    ''' Holds the user's apbdf value; the antipassback check compares it to "D" or "F" against the
    ''' door's current "E" or "S" state.
    ''' </summary>
    Dim APBDF_15 As String '(E,S)(D,F) 
    ''' <summary>
    ''' Photo bytes from the imagen column, or Nothing when that column cannot be cast to a byte
    ''' array, for example when it is NULL.
    ''' </summary>
    Public imagen_u_t_15() As Byte
    ''' <summary>
    ''' End date already extended by pases_fuera_fecha days, compared against today's date to refuse
    ''' expired users.
    ''' </summary>
    Private fecha_limite15 As DateTime
    ''' <summary>
    ''' Set True on every refusal path in CodeSearch15; the admission paths leave it unchanged.
    ''' </summary>
    Private b2enprocesoa15 As Boolean
    ''' <summary>
    ''' Chooses what happens once all checks pass: "Comprobacion" only shows GroupBox1, and any
    ''' other value records the access; it is forced to "Fichaje" when antipassback is off.
    ''' </summary>
    Private tipo15 As String
    Private max_acc_dia_15 As Integer
    Private max_acc_mes_15 As Integer
    Private pass_usu_term15 As String
    ''' <summary>
    ''' Door number as text; "1" to "15" selects which esN label supplies the door's E/S state, and
    ''' "0" skips antipassback and occupancy checks.
    ''' </summary>
    Private puerta15 As String

#Region "Branch 15 Code12"


    ''' <summary>
    ''' Returns True only when the user is admitted; the "----" id, a failed query, no matching row
    ''' and every refusal all leave the default False, since the result is assigned through the
    ''' function name.
    ''' </summary>
    Private Function CodeSearch15(ByVal xSearch As String, ByVal nombre As String) As Boolean    'BUSCO EL CODIGO, RECUPERO USUARIO INFO Y ABRO LA PUERTA SI PROCEDE

        Dim esta_activo As Integer
        Dim lector As IDataReader
        Dim dias_fuera_fecha As Integer
        Dim dbCommand As MySqlCommand

        ' "----" marks an unidentified reader, so the name is set for display and the database is
        ' never queried.
        If id_usu_term15 = "----" Then
            nom_usu_term15 = "Usuario No Identificado"
            Return False
        Else

            ' Closing first lets the Open below succeed even if an earlier caller left the shared
            ' connection open.
            If Not dbCon Is Nothing Then

                dbCon.Close()

            End If

            dbCon.Open()
            dbCommand = New MySqlCommand()
            dbCommand.Connection = dbCon
            dbCommand.CommandText = "SELECT * FROM usuarios where id = @id"
            dbCommand.Parameters.AddWithValue("@id", xSearch)
            dbCommand.CommandType = CommandType.Text

            Try
                ' A query failure is logged as a notification and the function returns without
                ' assigning a result, which is False.
                lector = dbCommand.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()
                Exit Function
            End Try

            ' Each row is checked in turn: a refused row moves on to the next one, and an admitted
            ' row records the access and exits.
            While lector.Read()

                Try
                    ' A NULL fecha_limite (no end date) becomes Date.MaxValue. That is never
                    ' before today, so such a member is not refused as expired.
                    fecha_limite15 = CDate(lector.Item("fecha_limite"))
                Catch ex As Exception
                    fecha_limite15 = Date.MaxValue
                End Try

                Try
                    ' If this read fails, the limit is set to 0, which means no limit. The same
                    ' applies to the monthly maximum.
                    max_acc_dia_15 = CInt(lector.Item("Numero_Accesos_maximos_dia"))
                Catch ex As Exception
                    max_acc_dia_15 = 0
                End Try

                Try
                    ' Example: fecha_limite 10 March with 5 extra days gives 15 March. For a
                    ' MaxValue limit, AddDays throws, and the empty Catch keeps MaxValue. An
                    ' unreadable day count leaves the date unextended.
                    dias_fuera_fecha = CInt(lector.Item("pases_fuera_fecha"))
                    fecha_limite15 = fecha_limite15.AddDays(dias_fuera_fecha) 'SUMA LOS DIAS AÑADIDOS A MANO EN EL ALTA AL CAMPO FECHA_LIMITE, PARA AMPLIAR EL PLAZO DE FINALIZACION DEL CONTRATO
                Catch ex As Exception

                End Try

                Try
                    max_acc_mes_15 = CInt(lector.Item("Numero_Accesos_maximos_mes"))
                Catch ex As Exception
                    max_acc_mes_15 = 0
                End Try

                Try
                    imagen_u_t_15 = CType(lector.Item("imagen"), Byte())
                Catch ex As Exception
                    imagen_u_t_15 = Nothing
                End Try

                pass_usu_term15 = lector.Item("password")

                Try
                    ' If the name cannot be built, the result is set False but checks continue,
                    ' and a later branch may overwrite it; id_usu_term15 changes only on success.
                    textcompro2.Text = lector.Item("nombre") & " " & lector.Item("apellidos")
                    nom_usu_term15 = lector.Item("nombre") & " " & lector.Item("apellidos")
                    id_usu_term15 = xSearch
                Catch ex As Exception
                    CodeSearch15 = False
                End Try

                ' The schedule and the fifteen az/hz zone pairs have no guard: each az flag is
                ' converted to Integer, and each hz value is stored as read.
                nhorariora = lector.Item("HORARIO")

                siaccz1 = CInt(lector.Item("az1"))
                haccz1 = lector.Item("hz1")
                siaccz2 = CInt(lector.Item("az2"))
                haccz2 = lector.Item("hz2")
                siaccz3 = CInt(lector.Item("az3"))
                haccz3 = lector.Item("hz3")
                siaccz4 = CInt(lector.Item("az4"))
                haccz4 = lector.Item("hz4")
                siaccz5 = CInt(lector.Item("az5"))
                haccz5 = lector.Item("hz5")
                siaccz6 = CInt(lector.Item("az6"))
                haccz6 = lector.Item("hz6")
                siaccz7 = CInt(lector.Item("az7"))
                haccz7 = lector.Item("hz7")
                siaccz8 = CInt(lector.Item("az8"))
                haccz8 = lector.Item("hz8")
                siaccz9 = CInt(lector.Item("az9"))
                haccz9 = lector.Item("hz9")
                siaccz10 = CInt(lector.Item("az10"))
                haccz10 = lector.Item("hz10")
                siaccz11 = CInt(lector.Item("az11"))
                haccz11 = lector.Item("hz11")
                siaccz12 = CInt(lector.Item("az12"))
                haccz12 = lector.Item("hz12")
                siaccz13 = CInt(lector.Item("az13"))
                haccz13 = lector.Item("hz13")
                siaccz14 = CInt(lector.Item("az14"))
                haccz14 = lector.Item("hz14")
                siaccz15 = CInt(lector.Item("az15"))
                haccz15 = lector.Item("hz15")

                esta_activo = CInt(lector.Item("activo"))    'SI EL USUARIO ESTA MARCADO COMO INACTIVO NO PASARA, TENGA EL PERIODO QUE TENGA

                APBDF_15 = lector.Item("apbdf")

                ' Inactivity is checked before expiry, so a user who is both sees the INACTIVO
                ' message.
                If esta_activo = 0 Then

                    Dim cadena1 As String = KimLib01.StringLen20("     USUARIO     ")
                    Dim cadena2 As String = KimLib01.StringLen20("     INACTIVO    ")

                    ' Every refusal uses the same output call, followed by one display write of
                    ' the two 20-character lines joined together.
                    Dim resultLR As Byte = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                    resultLR = KBIOMAXctl15.WriteDisplay(cadena1 & cadena2)

                    ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term15 & " a las " & Now.TimeOfDay.ToString

                    CodeSearch15 = False

                    b2enprocesoa15 = True

                    Continue While

                End If


                ' Only the date part of today is compared, so a limit equal to today still passes.
                ' For example, a limit of 15 March is refused from 16 March onward.
                If fecha_limite15 < Now.Date Then      'SI EL USUARIO HA CADUCADO NO PASARA

                    Dim cadena1 As String = KimLib01.StringLen20("   FECHA DE BAJA   ")
                    Dim cadena2 As String = KimLib01.StringLen20("    SOBREPASADA    ")

                    Dim resultLR As Byte = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                    resultLR = KBIOMAXctl15.WriteDisplay(cadena1 & cadena2)

                    ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term15 & " a las " & Now.TimeOfDay.ToString

                    CodeSearch15 = False

                    b2enprocesoa15 = True

                    Continue While

                End If

                '------------------------------------------------------------------------------------------------------------------------

                'ANTIPASSBACK

                If My.Settings.act_antipassback = "1" Then   'si esta activo el antipassback

                    Dim estado As String = ""

                    ' Both the text "0" and a numeric 0 mean this terminal has no door state to
                    ' check, which sends control to the admitting Else branch.
                    If puerta15 <> "0" And puerta15 <> 0 Then

                        ' A door value outside "1" to "15" leaves estado empty, so no antipassback
                        ' or occupancy rule can fire and the user passes.
                        Select Case puerta15

                            Case "1"
                                estado = es1.Text

                            Case "2"
                                estado = es2.Text

                            Case "3"
                                estado = es3.Text

                            Case "4"
                                estado = es4.Text

                            Case "5"
                                estado = es5.Text

                            Case "6"
                                estado = es6.Text

                            Case "7"
                                estado = es7.Text

                            Case "8"
                                estado = es8.Text

                            Case "9"
                                estado = es9.Text

                            Case "10"
                                estado = es10.Text

                            Case "11"
                                estado = es11.Text

                            Case "12"
                                estado = es12.Text

                            Case "13"
                                estado = es13.Text

                            Case "14"
                                estado = es14.Text

                            Case "15"
                                estado = es15.Text

                        End Select

                        ' Door state "E" with mode "D" means the user is already inside; state "S"
                        ' with mode "F" means already outside. Either pair is refused.
                        If estado = "E" And APBDF_15 = "D" Then

                            Dim cadena1 As String = KimLib01.StringLen20("USTED YA ESTA DENTRO")
                            Dim cadena2 As String = KimLib01.StringLen20("  DEBE SALIR ANTES  ")

                            Dim result15 As Byte = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                            result15 = KBIOMAXctl15.WriteDisplay(cadena1 & cadena2)

                            ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term15 & " a las " & Now.TimeOfDay.ToString

                            CodeSearch15 = False

                            b2enprocesoa15 = True

                            Continue While

                        End If

                        If estado = "S" And APBDF_15 = "F" Then

                            Dim cadena1 As String = KimLib01.StringLen20(" USTED YA ESTA FUERA")
                            Dim cadena2 As String = KimLib01.StringLen20("  DEBE ENTRAR ANTES ")

                            Dim result15 As Byte = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                            result15 = KBIOMAXctl15.WriteDisplay(cadena1 & cadena2)

                            ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term15 & " a las " & Now.TimeOfDay.ToString

                            CodeSearch15 = False

                            b2enprocesoa15 = True

                            Continue While

                        End If

                        'ANTIPASSBACK

                        'AFORO MAXIMO PARA ENTRADA principal

                        If ((My.Settings.aforo_max <> 0) And (Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max) And (estado = "E")) Then

                            ' Occupancy refuses only when aforo_max is nonzero, the count shown in
                            ' ult_Acceso.af_act has reached it, and the door is an entry. For
                            ' example, with a maximum of 100, a count of 100 is refused and 99
                            ' passes. Unlike the other refusals, this one also stores a
                            ' notification.
                            Dim cadena1 As String = KimLib01.StringLen20("  ACCESO DENEGADO   ")
                            Dim cadena2 As String = KimLib01.StringLen20("AFORO MAX. ALCANZADO")

                            Dim result15 As Byte = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                            result15 = KBIOMAXctl15.WriteDisplay(cadena1 & cadena2)

                            ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term15 & " a las " & Now.TimeOfDay.ToString

                            insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term15 & " a las " & Now.TimeOfDay.ToString, "0")

                            CodeSearch15 = False

                            b2enprocesoa15 = True

                            Continue While

                        End If

                        'AFORO MAXIMO PARA ENTRADA principal

                        'si llega al final, el usuario paso el antipassback y el aforo, no se activa idf, ni apb, se activan desde cada torno, con cada huella registrada

                        CodeSearch15 = True

                    Else        'NO TENGO APB PARA ESTE TERMINAL

                        ' With no door configured the user is admitted without antipassback or
                        ' occupancy checks, then handled by the tipo15 selection below.
                        CodeSearch15 = True

                    End If

                Else              'SI NO ACTIVADO NO HAY ANTIPASSBACK, 1 ES PETICION, NO LO COMPROBAMOS

                    ' With antipassback disabled, tipo15 is forced to "Fichaje", so the access is
                    ' always recorded here and the tipo15 selection is never reached.
                    CodeSearch15 = True

                    tipo15 = "Fichaje"

                    acc_15_ok = True

                    anotar_fichaje15(xSearch)

                    dbCon.Close()

                    Exit Function

                End If

                '--------------------------------------------------------------------------------------------------------------------------

                'si llego hasta el final, la huella es correcta y puede pasar el usuario reconocido, si viene de conexion inalambrica, activamos una comprobacion adicional

                Select Case tipo15

                    ' Shows GroupBox1 without recording the access or setting acc_15_ok; the loop
                    ' then moves on to the next row.
                    Case "Comprobacion"

                        GroupBox1.Visible = True

                    Case Else       'VIENE DE INTRODUCCION POR TECLADO, PASARA SI VIENE DE FICHERO ABRE LA PUERTA Y LO GRABA

                        ' The flag is set before anotar_fichaje15 runs, and the reader is closed
                        ' before the connection.
                        acc_15_ok = True

                        anotar_fichaje15(xSearch)

                        lector.Close()

                        dbCon.Close()

                        Exit Function

                End Select

            End While

            ' Reached when no row matched, every row was refused, or the last row took the
            ' "Comprobacion" path.
            lector.Close()
            lector = Nothing
            dbCon.Close()

        End If

    End Function

#End Region

End Class
