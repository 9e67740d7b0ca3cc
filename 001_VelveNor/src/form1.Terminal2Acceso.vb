' Looks up the user read at the second terminal in the MySQL usuarios table and decides whether to
' let them through. CodeSearch2 copies the row into the form-level fields below. It then tests, in
' order, an inactive account, a repeat of the previous user inside a short window, a leave date
' already passed, and, when antipassback is on, the door direction and the occupancy limit. Each
' refusal drives KBIOMAXctl2's output and display, updates the status bar and sets an in-process
' flag. A grant either shows GroupBox1 for a check-only request or records the punch through
' anotar_fichaje2.
Imports MySql.Data.MySqlClient
Imports NITGEN.SDK.NBioBSP

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Id of the previous identified user; with ult_hora2 it feeds the repeated-punch test, and
    ''' CodeSearch2 only reads both, never assigning them.
    ''' </summary>
    Dim ult_id2 As String
    Dim ult_hora2 As DateTime
    Dim acc_2_ok As Boolean
    ''' <summary>
    ''' The row's apbdf value; antipassback refuses "D" with an entry door and "F" with an exit
    ''' door.
    ''' </summary>
    Dim APBDF_2 As String
    Public imagen_u_t_2 As Byte()
    ''' <summary>
    ''' Leave date plus the pases_fuera_fecha grace days, or Date.MaxValue when the row has no
    ''' usable leave date.
    ''' </summary>
    Dim fecha_limite2 As Date
    Public activo As String
    Dim tipo2 As String
    ''' <summary>
    ''' Set True by the inactive and repeated-punch refusals; the other refusals set b2enprocesoa2
    ''' instead, and neither flag is cleared here.
    ''' </summary>
    Dim b2enprocesoa3 As Boolean
    ''' <summary>
    ''' Daily and monthly limits from the row, 0 when the column is NULL or not convertible; this
    ''' method stores them without testing them.
    ''' </summary>
    Dim max_acc_dia_2 As Integer
    Dim max_acc_mes_2 As Integer
    ''' <summary>
    ''' One value per column az1 to az15 of the user row, paired with haccz1 to haccz15 from hz1 to
    ''' hz15.
    ''' </summary>
    Dim siaccz1 As Integer
    Dim siaccz2 As Integer
    Dim siaccz3 As Integer
    Dim siaccz4 As Integer
    Dim siaccz5 As Integer
    Dim siaccz6 As Integer
    Dim siaccz7 As Integer
    Dim siaccz8 As Integer
    Dim siaccz9 As Integer
    Dim siaccz10 As Integer
    Dim siaccz11 As Integer
    Dim siaccz12 As Integer
    Dim siaccz13 As Integer
    Dim siaccz14 As Integer
    Dim siaccz15 As Integer
    Dim haccz1 As String
    Dim haccz2 As String
    Dim haccz3 As String
    Dim haccz4 As String
    Dim haccz5 As String
    Dim haccz6 As String
    Dim haccz7 As String
    Dim haccz8 As String
    Dim haccz9 As String
    Dim haccz10 As String
    Dim haccz11 As String
    Dim haccz12 As String
    Dim haccz13 As String
    Dim haccz14 As String
    Dim haccz15 As String

    Dim nom_usu_term2 As String
    Dim id_usu_term2 As String
    Dim pass_usu_term2 As String
    ''' <summary>
    ''' Door number "1" to "15" choosing which es label gives the antipassback direction; "0" skips
    ''' that test.
    ''' </summary>
    Dim puerta2 As String
    Dim nhorariora As Integer
    Dim b2enprocesoa2 As Boolean

    ''' <summary>
    ''' Returns True only on the grant paths; any refusal, a failed query, no matching row or the
    ''' "----" marker ends with False, the Boolean default.
    ''' </summary>
    Private Function CodeSearch2(ByVal xSearch As String, ByVal nombre As String) As Boolean

        ' The check is on the field left by earlier processing, not on xSearch, and returns before
        ' the database is touched.
        If (id_usu_term2 = "----") Then
            nom_usu_term2 = "Usuario No Identificado"
            Exit Function
        End If

        ' Opening an already open MySqlConnection throws, so it is closed first whatever state
        ' earlier calls left it in.
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand

        cmd.Connection = dbCon
        ' The id goes in as a parameter, so xSearch is never spliced into the SQL text.
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", xSearch)

        Dim dr As IDataReader
        cmd.CommandType = CommandType.Text

        Try
            dr = cmd.ExecuteReader()

        Catch ex As Exception

            ' A failed query is logged, the connection is closed, and the function returns False
            ' without writing anything to the terminal.
            insertar_notificacion("Error " + ex.ToString, "0")
            dbCon.Close()
            Exit Function

        End Try


        Dim dias_fuera_fecha As Integer
        Dim esta_activo As Integer

        ' The id is expected to match at most one row, and every grant path leaves the loop
        ' through Exit Function.
        While dr.Read()

            ' datos de acceso
            Try
                ' A NULL fecha_limite cannot be cast to Date and lands in the catch.
                fecha_limite2 = CType(dr.Item("fecha_limite"), Date)
            Catch ex As Exception
                ' A NULL limit date (no leave date) becomes Date.MaxValue, so that user is never
                ' refused as past the leave date.
                fecha_limite2 = Date.MaxValue
            End Try

            ' Example: a limit ten days before today with pases_fuera_fecha 15 becomes five days
            ' after today and passes the date test. A NULL count, or overflow when adding days to
            ' Date.MaxValue, leaves the date unchanged.
            Try
                dias_fuera_fecha = CType(dr.Item("pases_fuera_fecha"), Integer)
                fecha_limite2 = fecha_limite2.AddDays(dias_fuera_fecha)
            Catch ex As Exception

            End Try


            ' A NULL or non-byte image clears the field rather than keeping the previous user's
            ' picture.
            Try
                imagen_u_t_2 = DirectCast(dr.Item("imagen"), Byte())
            Catch ex As Exception
                imagen_u_t_2 = Nothing
            End Try

            ' datos nuevos

            Try
                max_acc_dia_2 = CType(dr.Item("Numero_Accesos_maximos_dia"), Integer)
            Catch ex As Exception
                max_acc_dia_2 = 0
            End Try
            Try
                max_acc_mes_2 = CType(dr.Item("Numero_Accesos_maximos_mes"), Integer)
            Catch ex As Exception
                max_acc_mes_2 = 0
            End Try

            ' datos personales


            Try
                ' If the name columns fail, the result is set False, but processing goes on and a
                ' later grant can still set it True.
                textcompro2.Text = Convert.ToString(dr.Item("nombre")) + " " + Convert.ToString(dr.Item("apellidos"))
                nom_usu_term2 = Convert.ToString(dr.Item("nombre")) + " " + Convert.ToString(dr.Item("apellidos"))
                id_usu_term2 = xSearch
            Catch ex As Exception
                CodeSearch2 = False
            End Try

            ' Unlike the columns above, password, HORARIO, the zone columns, activo and apbdf have
            ' no catch, so a NULL there throws out of the method.
            pass_usu_term2 = dr.Item("password")

            nhorariora = CType(dr.Item("HORARIO"), Integer)

            siaccz1 = CType(dr.Item("az1"), Integer)
            haccz1 = CType(dr.Item("hz1"), String)

            siaccz2 = CType(dr.Item("az2"), Integer)
            haccz2 = CType(dr.Item("hz2"), String)

            siaccz3 = CType(dr.Item("az3"), Integer)
            haccz3 = CType(dr.Item("hz3"), String)

            siaccz4 = CType(dr.Item("az4"), Integer)
            haccz4 = CType(dr.Item("hz4"), String)

            siaccz5 = CType(dr.Item("az5"), Integer)
            haccz5 = CType(dr.Item("hz5"), String)

            siaccz6 = CType(dr.Item("az6"), Integer)
            haccz6 = CType(dr.Item("hz6"), String)

            siaccz7 = CType(dr.Item("az7"), Integer)
            haccz7 = CType(dr.Item("hz7"), String)

            siaccz8 = CType(dr.Item("az8"), Integer)
            haccz8 = CType(dr.Item("hz8"), String)

            siaccz9 = CType(dr.Item("az9"), Integer)
            haccz9 = CType(dr.Item("hz9"), String)

            siaccz10 = CType(dr.Item("az10"), Integer)
            haccz10 = CType(dr.Item("hz10"), String)

            siaccz11 = CType(dr.Item("az11"), Integer)
            haccz11 = CType(dr.Item("hz11"), String)

            siaccz12 = CType(dr.Item("az12"), Integer)
            haccz12 = CType(dr.Item("hz12"), String)

            siaccz13 = CType(dr.Item("az13"), Integer)
            haccz13 = CType(dr.Item("hz13"), String)

            siaccz14 = CType(dr.Item("az14"), Integer)
            haccz14 = CType(dr.Item("hz14"), String)

            siaccz15 = CType(dr.Item("az15"), Integer)
            haccz15 = CType(dr.Item("hz15"), String)

            esta_activo = CType(dr.Item("activo"), Integer)

            APBDF_2 = CType(dr.Item("apbdf"), String)
            ' dif_minutos compares the previous user's time with now; if it throws, "0,0" is kept,
            ' which counts as inside the repeat window.
            Dim t_dif2 = "0,0"
            Try
                t_dif2 = dif_minutos(ult_hora2, Now)
            Catch ex As Exception

            End Try

            Dim v_time2 As Boolean
            ' Only these exact strings, with or without a leading space, count as a repeat; any
            ' other text, such as "0,3", lets the user pass this test.
            If ((t_dif2 = "0,0") Or (t_dif2 = " 0,0") Or (t_dif2 = "0,1") Or (t_dif2 = "0,2") Or (t_dif2 = " 0,1") Or (t_dif2 = " 0,2")) Then
                v_time2 = True
            Else
                v_time2 = False
            End If

            ' siguiente paso, comprobar para horario, fecha de baja y zonas
            If (esta_activo = 0) Then
                ' si el usuario esta de baja

                Dim salida1 As String
                ' Refusal for an inactive account, checked before anything else, so an inactive
                ' user never reaches the date or antipassback tests.
                salida1 = KimLib01.StringLen20("     USUARIO     ")
                Dim salida2 As String
                salida2 = KimLib01.StringLen20("     INACTIVO    ")

                Dim rc As Byte
                rc = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                rc = KBIOMAXctl2.WriteDisplay(salida1 + salida2)

                ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " + nom_usu_term2 + " a las " + Now.TimeOfDay.ToString

                CodeSearch2 = False
                b2enprocesoa3 = True
            ElseIf ((My.Settings.controlar_Seguidos = "1") And (xSearch = ult_id2)) And (v_time2) Then
                ' el usuario es repetido, 1 = controlar seguidos, el el mismo, y suceden en menos de 3 minutos

                Dim salida1 As String
                ' Refusal when repeat control is on ("1"), the id equals ult_id2 and the time
                ' matched above; all three must hold.
                salida1 = KimLib01.StringLen20("  El Fichaje ya fue ")
                Dim salida2 As String
                salida2 = KimLib01.StringLen20(" Registrado, Gracias")

                Dim rc As Byte
                rc = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                rc = KBIOMAXctl2.WriteDisplay(salida1 + salida2)

                ToolStripStatusLabel1.Text = "Usuario intentando fichar SEGUIDO: " + nom_usu_term2 + " a las " + Now.TimeOfDay.ToString

                CodeSearch2 = False
                b2enprocesoa3 = True
            ElseIf (fecha_limite2 < Now.Date) Then
                ' si la usuario ya se ha pasado de tiempo de baja

                Dim salida1 As String
                ' The comparison is strict against today's date, so on the limit day itself the
                ' user still passes.
                salida1 = KimLib01.StringLen20("   FECHA DE BAJA   ")
                Dim salida2 As String
                salida2 = KimLib01.StringLen20("    SOBREPASADA    ")

                Dim rc As Byte
                rc = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                rc = KBIOMAXctl2.WriteDisplay(salida1 + salida2)

                ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " + nom_usu_term2 + " a las " + Now.TimeOfDay.ToString

                CodeSearch2 = False
                b2enprocesoa2 = True
            Else
                ' With antipassback off, the Else at the end grants access without looking at
                ' doors, tipo2 or occupancy.
                If (My.Settings.act_antipassback = "1") Then


                    Dim var_antipassback_buscada2 As String
                    var_antipassback_buscada2 = ""

                    ' puerta2 is compared both as text and as the number 0, so both forms of zero
                    ' take the no-door branch.
                    If ((puerta2 <> "0") And (puerta2 <> 0)) Then

                        ' A puerta2 outside "1" to "15" leaves the direction empty, so none of the
                        ' E/S tests match and access is granted.
                        Select Case puerta2

                            Case "1"

                                var_antipassback_buscada2 = es1.Text

                            Case "2"

                                var_antipassback_buscada2 = es2.Text

                            Case "3"

                                var_antipassback_buscada2 = es3.Text

                            Case "4"

                                var_antipassback_buscada2 = es4.Text

                            Case "5"

                                var_antipassback_buscada2 = es5.Text

                            Case "6"

                                var_antipassback_buscada2 = es6.Text

                            Case "7"

                                var_antipassback_buscada2 = es7.Text

                            Case "8"

                                var_antipassback_buscada2 = es8.Text

                            Case "9"

                                var_antipassback_buscada2 = es9.Text

                            Case "10"

                                var_antipassback_buscada2 = es10.Text

                            Case "11"

                                var_antipassback_buscada2 = es11.Text

                            Case "12"

                                var_antipassback_buscada2 = es12.Text

                            Case "13"

                                var_antipassback_buscada2 = es13.Text

                            Case "14"

                                var_antipassback_buscada2 = es14.Text

                            Case "15"

                                var_antipassback_buscada2 = es15.Text

                        End Select


                        ' An entry door ("E") with the user recorded as "D" is refused.
                        If (var_antipassback_buscada2 = "E") And (APBDF_2 = "D") Then

                            ' esta dentro y quiere volver a entra
                            Dim salida1 As String
                            salida1 = KimLib01.StringLen20("USTED YA ESTA DENTRO")
                            Dim salida2 As String
                            salida2 = KimLib01.StringLen20("  DEBE SALIR ANTES  ")

                            Dim rc As Byte
                            rc = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                            rc = KBIOMAXctl2.WriteDisplay(salida1 + salida2)

                            ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " + nom_usu_term2 + " a las " + Now.TimeOfDay.ToString

                            CodeSearch2 = False
                            b2enprocesoa2 = True

                        ElseIf (var_antipassback_buscada2 = "S") And (APBDF_2 = "F") Then

                            ' esta fuera y quiere volver a salir
                            Dim salida1 As String
                            salida1 = KimLib01.StringLen20(" USTED YA ESTA FUERA")
                            Dim salida2 As String
                            salida2 = KimLib01.StringLen20("  DEBE ENTRAR ANTES ")

                            Dim rc As Byte
                            rc = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                            rc = KBIOMAXctl2.WriteDisplay(salida1 + salida2)

                            ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " + nom_usu_term2 + " a las " + Now.TimeOfDay.ToString

                            CodeSearch2 = False
                            b2enprocesoa2 = True
                        ElseIf (Not (My.Settings.aforo_max = 0)) And (Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max) And (var_antipassback_buscada2 = "E") Then
                            Dim salida1 As String
                            salida1 = KimLib01.StringLen20("  ACCESO DENEGADO   ")
                            Dim salida2 As String
                            salida2 = KimLib01.StringLen20("AFORO MAX. ALCANZADO")
                            Dim rc As Byte
                            rc = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                            rc = KBIOMAXctl2.WriteDisplay(salida1 + salida2)
                            ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " + nom_usu_term2 + " a las " + Now.TimeOfDay.ToString
                            insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " + nom_usu_term2 + " a las " + Now.TimeOfDay.ToString, "0")
                            CodeSearch2 = False
                            b2enprocesoa2 = True
                        Else

                            ' Grant path with antipassback on: tipo2 decides between a check-only
                            ' view and a recorded punch.
                            CodeSearch2 = True

                            insertar_notificacion("Tipo - Copdeseach2: " + tipo2, "0")

                            ' "Comprobacion" only shows GroupBox1 and records nothing; the loop
                            ' then ends and the reader and connection are closed below.
                            Select Case tipo2
                                Case "Comprobacion"

                                    GroupBox1.Visible = True

                                Case Else
                                    ' siga siga
                                    acc_2_ok = True
                                    ' The reader is closed here, before anotar_fichaje2 records
                                    ' the punch for the numeric id and the connection is closed.
                                    dr.Close()
                                    anotar_fichaje2(CInt(xSearch))
                                    dbCon.Close()
                                    Exit Function

                            End Select


                        End If


                    Else
                        ' Grant path for a door set to "0": the same tipo2 choice as above,
                        ' without any direction or occupancy test.
                        CodeSearch2 = True
                        insertar_notificacion("Tipo - Copdeseach2: " + tipo2, "0")

                        Select Case tipo2
                            Case "Comprobacion"
                                GroupBox1.Visible = True

                            Case Else
                                ' siga siga
                                acc_2_ok = True
                                anotar_fichaje2(CInt(xSearch))
                                dbCon.Close()
                                Exit Function

                        End Select
                    End If


                Else
                    ' The log line shows tipo2 as it was before the next lines force it to
                    ' "Fichaje".
                    insertar_notificacion("Tipo - Copdeseach2: " + tipo2, "0")

                    CodeSearch2 = True
                    ' With antipassback off, tipo2 becomes "Fichaje", so a pending "Comprobacion"
                    ' is dropped and the punch is always recorded.
                    tipo2 = "Fichaje"

                    'da acceso
                    acc_2_ok = True
                    anotar_fichaje2(CInt(xSearch))

                    dbCon.Close()
                    Exit Function
                End If

            End If

        End While

        ' Reached when no row matched, after a refusal, or after a check-only grant; all of these
        ' close the reader and the connection.
        dr.Close()
        dr = Nothing
        dbCon.Close()

    End Function
End Class
