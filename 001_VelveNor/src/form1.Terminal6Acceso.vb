' Validates a user who presents at terminal 6 and decides whether the pass is accepted, recording
' it through anotar_fichaje6 when accepted. CodeSearch6 reads the user's row, copies its limits,
' schedule and zone permissions into form fields, then checks in a fixed order: active flag, end
' date plus grace days, and, when anti-passback is enabled, the door direction against the user's
' stored in/out state and the maximum capacity. Each rejection writes two lines to the terminal
' display, fires the same digital output and updates the status bar. The fields above CodeSearch6
' carry the outcome and the loaded data to the rest of the form.
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True only on the branches that go on to record the pass.
    ''' </summary>
    Dim acc_6_ok As Boolean
    ''' <summary>
    ''' Stored in/out state from the user's apbdf column, compared against the door direction when
    ''' anti-passback is on.
    ''' </summary>
    Dim APBDF_6 As String
    ''' <summary>
    ''' Photo bytes from the imagen column, or Nothing when that column cannot be read.
    ''' </summary>
    Public imagen_u_t_6() As Byte
    ''' <summary>
    ''' End date after the pases_fuera_fecha grace days are added; Date.MaxValue when the stored
    ''' date is null.
    ''' </summary>
    Dim fecha_limite6 As Date
    ''' <summary>
    ''' Set True by every rejection branch of CodeSearch6; the accepting branches leave it
    ''' unchanged.
    ''' </summary>
    Dim b2enprocesoa6 As Boolean
    ''' <summary>
    ''' "Comprobacion" only shows GroupBox1 on success; any other value records the pass.
    ''' </summary>
    Dim tipo6 As String
    ''' <summary>
    ''' Both fall back to 0 when their column is null or not numeric.
    ''' </summary>
    Dim max_acc_dia_6, max_acc_mes_6 As Integer

    Dim pass_usu_term6 As String
    ''' <summary>
    ''' Door number as text; "0" means no per-door direction, so the anti-passback direction and
    ''' capacity checks are skipped.
    ''' </summary>
    Dim puerta6 As String

#Region "Buscar Codigo"

    ''' <summary>
    ''' Returns True when the pass is accepted. It returns False, the default, when the id matches
    ''' no row, when the query fails, and for the unidentified marker.
    ''' </summary>
    Private Function CodeSearch6(ByVal xSearch As String, ByVal nombre As String) As Boolean


        ' Checks the stored id field, not xSearch; an unidentified user only gets a placeholder
        ' name and the database is never queried.
        If id_usu_term6 = "----" Then
            nom_usu_term6 = "Usuario No Identificado"
        Else

            ' Closes any connection left open by earlier calls so that Open starts from a closed
            ' state.
            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon.Open()
            Dim Cmd As MySql.Data.MySqlClient.MySqlCommand
            Dim rd As IDataReader
            Dim dias_fuera_fecha As Integer
            Cmd = New MySql.Data.MySqlClient.MySqlCommand
            Cmd.Connection = dbCon
            Cmd.CommandText = "SELECT * FROM usuarios where id = @id"
            Cmd.Parameters.AddWithValue("@id", xSearch)
            Cmd.CommandType = CommandType.Text
            Try
                rd = Cmd.ExecuteReader
            Catch ex As Exception
                ' A failed query is logged as a notification and the function returns False with
                ' the connection closed.
                Call insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()
                Exit Function
            End Try

            Dim esta_activo As Integer

            Do While rd.Read
                Try
                    ' A null end date (none set) falls into the catch and becomes Date.MaxValue,
                    ' so that user is never rejected as past the end date.
                    fecha_limite6 = rd("fecha_limite")
                Catch ex As Exception
                    fecha_limite6 = Date.MaxValue
                End Try

                Try
                    imagen_u_t_6 = rd("imagen")
                Catch ex As Exception
                    imagen_u_t_6 = Nothing
                End Try

                'Caso especial con los pases fuera de fecha
                Try
                    ' The grace days extend the end date, so a limit of the 10th with 3 days
                    ' accepts passes through the 13th; a null or non-numeric value leaves the date
                    ' unchanged.
                    dias_fuera_fecha = CInt(rd("pases_fuera_fecha"))
                    fecha_limite6 = fecha_limite6.AddDays(dias_fuera_fecha)
                Catch ex As Exception

                End Try


                ' Read straight from the row, with no fallback as the neighbouring columns have.
                pass_usu_term6 = rd("password")

                Try
                    max_acc_dia_6 = CInt(rd("Numero_Accesos_maximos_dia"))
                Catch ex As Exception
                    max_acc_dia_6 = 0

                End Try

                Try
                    max_acc_mes_6 = CInt(rd("Numero_Accesos_maximos_mes"))
                Catch ex As Exception
                    max_acc_mes_6 = 0
                End Try

                Try
                    textcompro2.Text = rd("nombre") & " " & rd("apellidos")
                    nom_usu_term6 = rd("nombre") & " " & rd("apellidos")
                    ' The current id is stored only after the name reads successfully.
                    id_usu_term6 = xSearch
                Catch ex As Exception
                    ' Each decision branch below assigns the result again, so this value is
                    ' replaced before the function returns.
                    CodeSearch6 = False
                End Try


                ' The schedule and the 15 zone flag/schedule pairs are copied into fields outside
                ' this method, so they stay available after the reader is closed.
                nhorariora = rd("HORARIO")

                'zona 1
                siaccz1 = rd("az1")
                haccz1 = rd("hz1")
                'zona 2
                siaccz2 = rd("az2")
                haccz2 = rd("hz2")
                'zona 3
                siaccz3 = rd("az3")
                haccz3 = rd("hz3")
                'zona 4
                siaccz4 = rd("az4")
                haccz4 = rd("hz4")
                'zona 5
                siaccz5 = rd("az5")
                haccz5 = rd("hz5")
                'zona 6
                siaccz6 = rd("az6")
                haccz6 = rd("hz6")
                'zona 7
                siaccz7 = rd("az7")
                haccz7 = rd("hz7")
                'zona 8
                siaccz8 = rd("az8")
                haccz8 = rd("hz8")
                'zona 9
                siaccz9 = rd("az9")
                haccz9 = rd("hz9")
                'zona 10
                siaccz10 = rd("az10")
                haccz10 = rd("hz10")


                'zona 11
                siaccz11 = rd("az11")
                haccz11 = rd("hz11")
                'zona 12
                siaccz12 = rd("az12")
                haccz12 = rd("hz12")
                'zona 13
                siaccz13 = rd("az13")
                haccz13 = rd("hz13")
                'zona 14
                siaccz14 = rd("az14")
                haccz14 = rd("hz14")
                'zona 15
                siaccz15 = rd("az15")
                haccz15 = rd("hz15")

                esta_activo = rd("activo")
                APBDF_6 = rd("apbdf")

                ' The checks run in order, so a user who is both inactive and past the end date
                ' sees only the inactive message.
                If esta_activo = 0 Then        'USUARIO INACTIVO (DE BAJA)
                    Dim lchain1, lchain2 As String
                    Dim nRet As Byte
                    lchain1 = Kimlib01.StringLen20("     USUARIO     ")
                    lchain2 = Kimlib01.StringLen20("     INACTIVO    ")
                    nRet = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                    nRet = KBIOMAXctl6.WriteDisplay(lchain1 & lchain2)
                    ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term6 & " a las " & Now.TimeOfDay.ToString
                    CodeSearch6 = False
                    b2enprocesoa6 = True

                    'comprobacion de fecha de baja
                ElseIf fecha_limite6 < Now.Date Then
                    Dim lchain1, lchain2 As String
                    Dim nRet As Byte
                    lchain1 = Kimlib01.StringLen20("   FECHA DE BAJA   ")
                    lchain2 = Kimlib01.StringLen20("    SOBREPASADA    ")
                    nRet = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                    nRet = KBIOMAXctl6.WriteDisplay(lchain1 & lchain2)
                    ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term6 & " a las " & Now.TimeOfDay.ToString
                    CodeSearch6 = False
                    b2enprocesoa6 = True

                ElseIf My.Settings.act_antipassback = "1" Then

                    Dim puerta_actual_fichaje As String = ""

                    ' Door numbers outside 1 to 15 leave the direction empty, so neither direction
                    ' rule matches, the capacity rule needs "E", and the pass is accepted.
                    If puerta6 <> "0" And puerta6 <> 0 Then
                        '--datos de entrada y salida de la puerta corrresponiente -- en caso de contro por puertas 
                        Select Case puerta6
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

                        ' An entry door with stored state "D" is refused, since the user is
                        ' already inside; an exit door with "F" is refused for the mirror reason.
                        If puerta_actual_fichaje = "E" And APBDF_6 = "D" Then
                            Dim lchain1, lchain2 As String
                            Dim nRet As Byte
                            lchain1 = Kimlib01.StringLen20("USTED YA ESTA DENTRO")
                            lchain2 = Kimlib01.StringLen20("  DEBE SALIR ANTES  ")
                            nRet = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                            nRet = KBIOMAXctl6.WriteDisplay(lchain1 & lchain2)
                            ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term6 & " a las " & Now.TimeOfDay.ToString
                            CodeSearch6 = False
                            b2enprocesoa6 = True

                        ElseIf puerta_actual_fichaje = "S" And APBDF_6 = "F" Then
                            Dim lchain1, lchain2 As String
                            Dim nRet As Byte
                            lchain1 = Kimlib01.StringLen20(" USTED YA ESTA FUERA")
                            lchain2 = Kimlib01.StringLen20("  DEBE ENTRAR ANTES ")
                            nRet = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                            nRet = KBIOMAXctl6.WriteDisplay(lchain1 & lchain2)
                            ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term6 & " a las " & Now.TimeOfDay.ToString
                            CodeSearch6 = False
                            b2enprocesoa6 = True

                            '4f- control de aforo maximo
                        ElseIf Not My.Settings.aforo_max = 0 And Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max And puerta_actual_fichaje = "E" Then
                            Dim lchain1, lchain2 As String
                            Dim nRet As Byte
                            lchain1 = Kimlib01.StringLen20("  ACCESO DENEGADO   ")
                            lchain2 = Kimlib01.StringLen20("AFORO MAX. ALCANZADO")
                            nRet = KBIOMAXctl6.ActivateDigitalOutput(3, 5)
                            nRet = KBIOMAXctl6.WriteDisplay(lchain1 & lchain2)
                            ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term6 & " a las " & Now.TimeOfDay.ToString
                            insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term6 & " a las " & Now.TimeOfDay.ToString, "0")
                            CodeSearch6 = False
                            b2enprocesoa6 = True

                        Else
                            CodeSearch6 = True

                            Select Case tipo6
                                Case "Comprobacion"
                                    ' Check mode records nothing and keeps the reader open until
                                    ' the loop ends.
                                    GroupBox1.Visible = True
                                Case Else
                                    acc_6_ok = True
                                    ' Recording happens while the reader is still open; the reader
                                    ' and the connection are closed only after anotar_fichaje6
                                    ' returns.
                                    anotar_fichaje6(xSearch)
                                    rd.Close()
                                    dbCon.Close()
                                    Exit Function

                            End Select
                        End If
                    Else
                        CodeSearch6 = True

                        Select Case tipo6
                            Case "Comprobacion"
                                GroupBox1.Visible = True
                            Case Else
                                acc_6_ok = True
                                anotar_fichaje6(xSearch)
                                rd.Close()
                                dbCon.Close()
                                Exit Function

                        End Select
                    End If

                Else
                    CodeSearch6 = True
                    ' With anti-passback off, the mode is forced to "Fichaje", so even a
                    ' check-mode request records the pass.
                    tipo6 = "Fichaje"
                    acc_6_ok = True
                    anotar_fichaje6(xSearch)
                    dbCon.Close()
                    Exit Function
                End If


            Loop

            ' Reached when no row matched, after a rejection, or in check mode; the result stays
            ' as the last branch set it.
            rd.Close()
            rd = Nothing
            dbCon.Close()

        End If

    End Function


#End Region

End Class
