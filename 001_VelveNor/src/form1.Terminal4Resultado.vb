' Turns the menu path stored for terminal 4 into the outcome of one reader event. The outcome is
' an incident or clocking line, a granted access that activates a relay on one of fifteen
' KBIOMAXctl objects, a blocked or unknown-door result, or a denial. Input comes from form-level
' fields set before the call and from per-door controls whose names end in 1 to 15. Door outcomes
' become one row in the accesos table over dbCon, plus a status-bar line and a tray balloon.
' Except after the first early exit, every path then refreshes ult_Acceso, fills the *_mostrar
' fields, writes terminal 4's display and resets puerta4 and tipo4.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one terminal-4 event after the caller has filled num_menu_term_4 and the other term4
    ''' fields. The data it acts on comes from form-level fields and form controls. The flow is:
    ''' pick a result string from the menu path, optionally drive a relay, log and notify, then run
    ''' the common refresh and reset at the bottom.
    ''' </summary>
    Private Sub ShowWelcome4(ByVal sUserName As String)
        ' Holds the return value of the most recent ActivateRelay or WriteDisplay2 call; each
        ' later call overwrites it, so after a grant plus display write it holds the WriteDisplay2
        ' value.
        Dim ret As Byte
        ' Starts as Nothing and is set only by the branch that matches. VB's string = and <> treat
        ' Nothing like "", so an unmatched opcion reaches the tail with resultado behaving as
        ' empty in the checks there.
        Dim resultado As String
        ' Scratch text used two ways. In the grant path it receives the esN text of the current
        ' door for the antipassback decision. In the denial path it receives the formatted date
        ' instead.
        Dim interna As String
        Dim resultado_denegado As String
        Dim comando As MySqlCommand
        ' The menu path is read once here, and every branch below compares it as an exact,
        ' case-sensitive string. A value such as "0,2,1 " with a trailing space matches no branch
        ' and goes straight to the common tail with no result text.
        Dim opcion As String = num_menu_term_4
        ' fecha2 and resultado_acceso are filled only in the "0,1,2,si" branch, just before its
        ' insert into accesos.
        Dim fecha2 As String
        Dim resultado_acceso As String
        ' This path returns before the shared tail. Nothing is logged, ult_Acceso and the display
        ' keep their previous contents, and puerta4, tipo4 and num_menu_term_4 stay exactly as the
        ' caller left them.
        If opcion = "0,0,2,1" Then
            Exit Sub
        ElseIf opcion = "0,0,2,1,1" Then
            ' Builds an incident line from three fields, for example estinciden_term4 "Abierta",
            ' inci_term4 "12" and a user name give "Abierta Inci N12: <name>". Nothing is written
            ' to accesos on this path; it only feeds the display and notification at the end.
            resultado = estinciden_term4 & " Inci N" & inci_term4 & ": " & nom_usu_term4
        ElseIf opcion = "0,0b,2,1,1" Then
            ' Same layout as the previous branch without the word "Inci", so the same inputs give
            ' "Abierta N12: <name>".
            resultado = estinciden_term4 & " N" & inci_term4 & ": " & nom_usu_term4
        ElseIf opcion = "0,2,1" Then
            ' Clocking line built from the time field, the state text and the name, for example
            ' "08:00 Entrada: <name>". It is not logged to accesos here; only the tail runs after
            ' it.
            resultado = tiempo_fichaje_term4 & " " & Estado4 & ": " & nom_usu_term4
        ElseIf opcion = "0,2,2,2,si" Then
            ' Produces the same text as "0,2,1", but the next line also sets seg_fich4 to "0".
            ' That makes the check near the end always reset the menu path and start Timer5 for
            ' this option.
            resultado = tiempo_fichaje_term4 & " " & Estado4 & ": " & nom_usu_term4
            seg_fich4 = "0"
        ElseIf opcion = "0,1,2,si" Then

' Jump target for the door selection: when puerta4 is rewritten below, control returns here so the
' Select is evaluated again with the new door number.
revisar_puerta:
            ' Doors "1" to "15" each have their own Case with the same sequence, differing only in
            ' which numbered controls they read (estinipN, ippN, rpN, segaperN) and which
            ' ventcontrol slot they fill (TimerN, usuN, imgN). A behaviour change must be repeated
            ' in all fifteen Cases.
            Select Case puerta4
                Case Is = "0"
                    ' A door number of "0" is rewritten to "4" and the Select is re-run, so a
                    ' grant with no door proceeds as door 4. The rewritten value is also what gets
                    ' logged and shown afterwards. The jump happens at most once because the
                    ' second pass matches "4".
                    puerta4 = "4"
                    GoTo revisar_puerta
                Case Is = "1"
                    ' Door 1 is skipped as blocked only when estinip1 holds exactly "1". Any other
                    ' text, including an empty box or "01", lets the grant proceed.
                    If estinip1.Text <> "1" Then

                        ' The door-1 slot on ventcontrol is switched on and labelled before the
                        ' photo and the relay call. If a later step raises an exception, the panel
                        ' has already been updated.
                        ventcontrol.Timer1.Enabled = True

                        ventcontrol.usu1.Text = nom_usu_term4

                        Try
                            ' Photos are loaded unless the no_Foto setting is exactly "1". Any
                            ' other setting value, including empty, keeps photo loading on.
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img1)
                            End If
                        Catch ex As Exception
                            ' A failed photo load only clears img1. Because the load comes before
                            ' the relay call, a bad image never stops the door from opening.
                            ventcontrol.img1.Image = Nothing
                        End Try
                        ' The grant text is set before the relay call, so the result reads as
                        ' granted whatever ActivateRelay returns. It begins with a 20-character
                        ' prefix that the log keeps later.
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        ' ipp1 picks which of the fifteen controller objects drives door 1's
                        ' relay. Each If compares the same text with a different literal, so at
                        ' most one call is made. Text outside "1" to "15" makes none, while
                        ' resultado still reads as granted.
                        If ipp1.Text = "1" Then
                            ' The relay number in rp1 is turned into a zero-based index and the
                            ' value in segaper is multiplied by ten. For example, rp1 "2" and
                            ' segaper "5" give ActivateRelay(1, 50). Val returns 0 for empty or
                            ' non-numeric text, which would give (-1, 0).
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        ' Antipassback bookkeeping runs only after a grant and only when the
                        ' act_antipassback setting is exactly "1". A blocked door never changes
                        ' the user's antipassback state.
                        If My.Settings.act_antipassback = "1" Then
                            ' The inner Select re-reads puerta4, which is "1" inside this Case, so
                            ' only es1 is consulted. The other fourteen arms cannot match here.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            ' The door's esN text decides the new state: "S" records "F" and "E"
                            ' records "D" for the user in id_usu_term4. Any other text, including
                            ' lowercase "s" under the default binary comparison, leaves the state
                            ' unchanged.
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        ' A blocked door gets only this result text: no timer, label, photo, relay
                        ' or antipassback change. The event is still written to accesos and
                        ' announced below. The padding keeps the prefix at 20 characters.
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 2 repeats door 1's sequence with the controls numbered 2. Here the open
                ' time comes from segaper2, whereas door 1 uses the unsuffixed segaper box.
                Case Is = "2"
                    ' Only the exact text "1" in estinip2 blocks door 2; an empty estinip2 lets
                    ' the grant continue.
                    If estinip2.Text <> "1" Then
                        ventcontrol.Timer2.Enabled = True

                        ventcontrol.usu2.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img2)
                            End If
                        Catch ex As Exception
                            ' If the door-2 photo cannot be loaded, img2 is emptied, so the panel
                            ' never keeps a previous user's picture next to the new name.
                            ventcontrol.img2.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp2.Text = "1" Then
                            ' With ipp2 "1", door 2 is driven by the first controller object even
                            ' though it is door 2. For example, rp2 "1" and segaper2 "3" give
                            ' ActivateRelay(0, 30).
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta4 is "2" inside this Case, so this lookup always resolves to
                            ' es2.Text before the S/E decision.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 3 uses estinip3, ipp3, rp3, segaper3 and ventcontrol slot 3; otherwise the
                ' steps match door 1.
                Case Is = "3"
                    ' Door 3 is treated as blocked when estinip3 is exactly "1"; a value like " 1"
                    ' with a leading space does not block.
                    If estinip3.Text <> "1" Then
                        ventcontrol.Timer3.Enabled = True

                        ventcontrol.usu3.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img3)
                            End If
                        Catch ex As Exception
                            ventcontrol.img3.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp3.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "3" Then
                            ' Controller and door numbers happen to coincide here, but any ipp3
                            ' value from "1" to "15" is honoured. Val accepts a decimal point, so
                            ' segaper3 "2.5" gives 25 as the second argument.
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' Inside the door-3 Case only the "3" arm can match, so the
                            ' antipassback direction comes from es3.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 4 is also where a door number of "0" ends up after the rewrite at the top
                ' of this Select. Grants without a door therefore use estinip4, ipp4, rp4 and
                ' segaper4.
                Case Is = "4"
                    ' The blocking check for door 4 reads estinip4; only the exact text "1"
                    ' blocks.
                    If estinip4.Text <> "1" Then
                        ventcontrol.Timer4.Enabled = True

                        ventcontrol.usu4.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img4)
                            End If
                        Catch ex As Exception
                            ventcontrol.img4.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp4.Text = "1" Then
                            ' Val stops reading at the first character that cannot belong to a
                            ' number. For example, rp4 "3x" gives index 2 and segaper4 "4 s" gives
                            ' 40.
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Int(rp4.Text) - 1, Int(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta4 is "4" here, including the case where it was rewritten from
                            ' "0", so es4 decides the antipassback direction.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 5 mirrors door 1 with the controls numbered 5 and ventcontrol slot 5.
                Case Is = "5"
                    ' estinip5 exactly "1" blocks door 5; anything else grants.
                    If estinip5.Text <> "1" Then
                        ventcontrol.Timer5.Enabled = True

                        ventcontrol.usu5.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img5)
                            End If
                        Catch ex As Exception
                            ventcontrol.img5.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp5.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "5" Then
                            ' Val ignores spaces inside the text, so rp5 " 2" still gives relay
                            ' index 1. Val also reads "&H" hexadecimal, so segaper5 "&HA" gives 10
                            ' and then 100.
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' With puerta4 equal to "5" in this Case, interna becomes es5.Text.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 6 mirrors door 1 with the controls numbered 6 and ventcontrol slot 6.
                Case Is = "6"
                    ' Only estinip6 equal to "1" stops the grant for door 6.
                    If estinip6.Text <> "1" Then
                        ventcontrol.Timer6.Enabled = True

                        ventcontrol.usu6.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img6)
                            End If
                        Catch ex As Exception
                            ventcontrol.img6.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp6.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "6" Then
                            ' Val stops at a comma, so segaper6 "2,5" is read as 2, giving 20
                            ' rather than 25. rp6 "6" gives index 5.
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' Inside this Case only es6 can be selected; a puerta4 value other
                            ' than "6" never reaches this code.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 7 mirrors door 1 with the controls numbered 7 and ventcontrol slot 7.
                Case Is = "7"
                    ' Door 7 is blocked only by estinip7 holding exactly "1".
                    If estinip7.Text <> "1" Then
                        ventcontrol.Timer7.Enabled = True

                        ventcontrol.usu7.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img7)
                            End If
                        Catch ex As Exception
                            ventcontrol.img7.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp7.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "7" Then
                            ' Val understands exponent notation, so segaper7 "1e1" is read as 10
                            ' and becomes 100. rp7 "1" gives index 0.
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta4 is "7" here, so es7 supplies the S/E value that sets the
                            ' user's antipassback state.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 8 mirrors door 1 with the controls numbered 8 and ventcontrol slot 8.
                Case Is = "8"
                    ' Only the exact text "1" in estinip8 prevents the door-8 relay from firing.
                    If estinip8.Text <> "1" Then
                        ventcontrol.Timer8.Enabled = True

                        ventcontrol.usu8.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img8)
                            End If
                        Catch ex As Exception
                            ventcontrol.img8.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp8.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "8" Then
                            ' An rp8 of "0" or an empty box gives relay index -1, because Val
                            ' returns 0 and one is subtracted. For example, rp8 "8" with segaper8
                            ' "6" gives ActivateRelay(7, 60).
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' The lookup resolves to es8 because puerta4 is "8" inside this Case.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 9 mirrors door 1 with the controls numbered 9 and ventcontrol slot 9.
                Case Is = "9"
                    ' estinip9 equal to "1" marks door 9 as blocked; the grant path runs for any
                    ' other value.
                    If estinip9.Text <> "1" Then
                        ventcontrol.Timer9.Enabled = True

                        ventcontrol.usu9.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img9)
                            End If
                        Catch ex As Exception
                            ventcontrol.img9.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp9.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "9" Then
                            ' Each door reads its own segaper box, so door 9's open time depends
                            ' only on segaper9. For example, "7" gives 70 whichever controller
                            ' ipp9 selects.
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' Only the "9" arm can match here, so es9 provides the direction.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 10 is a two-character door number and compares as the whole text "10". It
                ' mirrors door 1 with the controls numbered 10 and ventcontrol slot 10.
                Case Is = "10"
                    ' Door 10 is blocked only when estinip10 is exactly "1".
                    If estinip10.Text <> "1" Then
                        ventcontrol.Timer10.Enabled = True

                        ventcontrol.usu10.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img10)
                            End If
                        Catch ex As Exception
                            ventcontrol.img10.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp10.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "10" Then
                            ' The controller test compares whole strings, so ipp10 "10" selects
                            ' KBIOMAXctl10 and not KBIOMAXctl1. rp10 "10" gives index 9.
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta4 is "10" here, so interna takes es10.Text; the "1" arm does
                            ' not match "10".
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 11 mirrors door 1 with the controls numbered 11 and ventcontrol slot 11.
                Case Is = "11"
                    ' Only estinip11 equal to "1" blocks door 11.
                    If estinip11.Text <> "1" Then
                        ventcontrol.Timer11.Enabled = True

                        ventcontrol.usu11.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img11)
                            End If
                        Catch ex As Exception
                            ' A photo error for door 11 clears img11 and does not interrupt the
                            ' relay call that follows.
                            ventcontrol.img11.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp11.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "11" Then
                            ' For example, ipp11 "11", rp11 "4" and segaper11 "2" drive
                            ' KBIOMAXctl11 with ActivateRelay(3, 20).
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' Inside this Case the lookup resolves to es11.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 12 mirrors door 1 with the controls numbered 12 and ventcontrol slot 12.
                Case Is = "12"
                    ' estinip12 exactly "1" is the only value that blocks door 12.
                    If estinip12.Text <> "1" Then
                        ventcontrol.Timer12.Enabled = True

                        ventcontrol.usu12.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img12)
                            End If
                        Catch ex As Exception
                            ventcontrol.img12.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp12.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "12" Then
                            ' The ippN text only selects an object and is not converted to a
                            ' number. ipp12 "012" matches no literal, so no relay call is made for
                            ' door 12.
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' With puerta4 "12" only the es12 arm matches.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 13 mirrors door 1 with the controls numbered 13 and ventcontrol slot 13.
                Case Is = "13"
                    ' Door 13 is blocked only by estinip13 being exactly "1".
                    If estinip13.Text <> "1" Then
                        ventcontrol.Timer13.Enabled = True

                        ventcontrol.usu13.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img13)
                            End If
                        Catch ex As Exception
                            ventcontrol.img13.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp13.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "13" Then
                            ' For example, rp13 "2" and segaper13 "12" give ActivateRelay(1, 120)
                            ' on the controller chosen by ipp13.
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' The door-13 Case guarantees that es13 is the box consulted here.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 14 mirrors door 1 with the controls numbered 14 and ventcontrol slot 14.
                Case Is = "14"
                    ' Only an estinip14 of exactly "1" blocks door 14.
                    If estinip14.Text <> "1" Then
                        ventcontrol.Timer14.Enabled = True

                        ventcontrol.usu14.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img14)
                            End If
                        Catch ex As Exception
                            ventcontrol.img14.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp14.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "14" Then
                            ' For example, rp14 "5" and segaper14 "1" give ActivateRelay(4, 10). A
                            ' segaper14 of "0.5" gives 5.
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "15" Then
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta4 is "14" here, so es14 sets the antipassback direction.
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Door 15 is the highest door this Select recognises. It mirrors door 1 with the
                ' controls numbered 15 and ventcontrol slot 15.
                Case Is = "15"
                    ' Door 15 is blocked only when estinip15 holds exactly "1".
                    If estinip15.Text <> "1" Then
                        ventcontrol.Timer15.Enabled = True

                        ventcontrol.usu15.Text = nom_usu_term4

                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_4, "imagen", ventcontrol.img15)
                            End If
                        Catch ex As Exception
                            ventcontrol.img15.Image = Nothing
                        End Try
                        resultado = "Apertura Concedida, " & nom_usu_term4
                        If ipp15.Text = "1" Then
                            ret = KBIOMAXctl1.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "2" Then
                            ret = KBIOMAXctl2.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "3" Then
                            ret = KBIOMAXctl3.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "4" Then
                            ret = KBIOMAXctl4.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "5" Then
                            ret = KBIOMAXctl5.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "6" Then
                            ret = KBIOMAXctl6.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "7" Then
                            ret = KBIOMAXctl7.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "8" Then
                            ret = KBIOMAXctl8.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "9" Then
                            ret = KBIOMAXctl9.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "10" Then
                            ret = KBIOMAXctl10.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "11" Then
                            ret = KBIOMAXctl11.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "12" Then
                            ret = KBIOMAXctl12.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "13" Then
                            ret = KBIOMAXctl13.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "14" Then
                            ret = KBIOMAXctl14.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "15" Then
                            ' For example, ipp15 "15", rp15 "3" and segaper15 "9" give
                            ' KBIOMAXctl15.ActivateRelay(2, 90).
                            ret = KBIOMAXctl15.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If My.Settings.act_antipassback = "1" Then
                            ' Only the "15" arm matches in this Case, so es15 decides whether the
                            ' user's state becomes "F" or "D".
                            Select Case puerta4
                                Case "1"
                                    interna = es1.Text
                                Case "2"
                                    interna = es2.Text
                                Case "3"
                                    interna = es3.Text
                                Case "4"
                                    interna = es4.Text
                                Case "5"
                                    interna = es5.Text
                                Case "6"
                                    interna = es6.Text
                                Case "7"
                                    interna = es7.Text
                                Case "8"
                                    interna = es8.Text
                                Case "9"
                                    interna = es9.Text
                                Case "10"
                                    interna = es10.Text
                                Case "11"
                                    interna = es11.Text
                                Case "12"
                                    interna = es12.Text
                                Case "13"
                                    interna = es13.Text
                                Case "14"
                                    interna = es14.Text
                                Case "15"
                                    interna = es15.Text
                            End Select
                            Select Case interna
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term4, "D")
                            End Select
                        End If
                    Else
                        resultado = "Puerta Bloqueada,   " & nom_usu_term4
                    End If
                ' Any door value not matched above, such as "16", gets this padded 20-character
                ' prefix. Nothing is armed or opened, but the event is still logged and announced
                ' like any other door outcome.
                Case Else
                    resultado = "Puerta Erronea,     " & nom_usu_term4
            End Select

            ' The time is read once, so the fecha and hora columns of the row come from the same
            ' instant.
            Dim ahora As Date = Now
            ' In a .NET format pattern "/" stands for the current culture's date separator. The
            ' stored text therefore follows the machine's regional settings rather than always
            ' containing slashes.
            fecha2 = Format(ahora.Date, "yyyy/MM/dd")
            ' Only the first 20 characters are stored. Every result prefix above is padded to
            ' exactly 20 characters, so the column gets the outcome without the user name:
            ' "Apertura Concedida, " is 8+1+10+1 = 20 characters.
            resultado_acceso = Mid(resultado, 1, 20)

            ' The connection is closed first so the Open below starts from a closed state. Calling
            ' Open on an already-open MySqlConnection raises an exception.
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If
            Try
                ' Opening inside the Try means an unreachable server or bad credentials land in
                ' the Catch. Failed logging is reported without stopping the rest of the event.
                dbCon.Open()

                comando = New MySqlCommand
                ' The row values are bound as parameters rather than joined into the SQL text, so
                ' quotes in a user name do not change the statement.
                comando.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                ' If(x, "") replaces a Nothing value with an empty string, so a missing id, name
                ' or result is stored as empty text.
                comando.Parameters.AddWithValue("@codusuario", If(id_usu_term4, ""))
                comando.Parameters.AddWithValue("@usuario", If(nom_usu_term4, ""))
                comando.Parameters.AddWithValue("@fecha", fecha2)
                ' TimeSpan.ToString gives hours, minutes and seconds, and adds a seven-digit
                ' fraction when the time has sub-second parts, for example "14:05:09.1234567".
                comando.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                ' The door is stored as text. After the rewrite above, a grant that arrived with
                ' door "0" is logged as "4".
                comando.Parameters.AddWithValue("@puerta", CStr(puerta4))
                comando.Parameters.AddWithValue("@resultado", If(resultado_acceso, ""))
                comando.CommandType = CommandType.Text
                comando.Connection = dbCon
                comando.ExecuteNonQuery()
            Catch ex As Exception
                ' Database errors are reported through insertar_notificacion with "0" as the
                ' second argument, while the success notice at the end passes "1". The method then
                ' carries on to the status bar and the common tail.
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try
            ' Closed again after the insert, whether it succeeded or not, so the shared dbCon is
            ' left closed for other code.
            dbCon.Close()
            ' Now() is read again here, so the time shown can differ slightly from the hora column
            ' written above. The full result, including the user name, is shown rather than the
            ' 20-character prefix.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta4 & " por " & nom_usu_term4 & " a las " & Now() & ", resultado: " & resultado

            ' The balloon text is set even when balloons are disabled, so BalloonTipText always
            ' holds the latest door event.
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta4 & " por " & nom_usu_term4 & " a las " & Now() & ", resultado: " & resultado
            ' Balloons are shown unless the no_globos setting is exactly "1". The timeout argument
            ' is in milliseconds, and Windows enforces its own minimum display time, so a value of
            ' 10 does not make the tip vanish at once.
            If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(10)

        ElseIf opcion = "0,1,2,no" Then

            ' The denial prefix is also padded to 20 characters: "ACCESO DENEGADO," is 16
            ' characters plus four spaces.
            resultado = "ACCESO DENEGADO,    " & nom_usu_term4

            ' The same instant supplies both the date and the time columns of the denial row.
            Dim ahora As Date = Now
            ' interna carries the date text here; its antipassback meaning from the grant branch
            ' does not apply on this path.
            interna = Format(ahora.Date, "yyyy/MM/dd")

            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If
            Try
                dbCon.Open()

                ' Computed inside the Try so it is ready just before the insert; the 20-character
                ' cut leaves only the padded denial prefix.
                resultado_denegado = Mid(resultado, 1, 20)

                comando = New MySqlCommand
                ' Same insert as the grant path. This path has no door-number rewrite, so a denial
                ' with puerta4 "0" is logged as door "0".
                comando.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                comando.Parameters.AddWithValue("@codusuario", If(id_usu_term4, ""))
                comando.Parameters.AddWithValue("@usuario", If(nom_usu_term4, ""))
                comando.Parameters.AddWithValue("@fecha", interna)
                comando.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                comando.Parameters.AddWithValue("@puerta", CStr(puerta4))
                comando.Parameters.AddWithValue("@resultado", If(resultado_denegado, ""))
                comando.CommandType = CommandType.Text
                comando.Connection = dbCon
                comando.ExecuteNonQuery()
            Catch ex As Exception
                ' A failure here is reported the same way as in the grant path and does not stop
                ' the status text or the tail.
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try
            dbCon.Close()
            ' The status bar shows the full denial text with the name, not the truncated value
            ' stored in the table.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta4 & " por " & nom_usu_term4 & " a las " & Now() & ", resultado: " & resultado

            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta4 & " por " & nom_usu_term4 & " a las " & Now() & ", resultado: " & resultado
            ' Shown under the same no_globos rule as a grant.
            If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(10)
        End If

        ' Reached by every path except the early exit, including an opcion that matched no branch.
        tTOutFinMis = 10
        ' nom_usu_term4 being Nothing counts as empty here, so such events take the Else branch
        ' and show the access code instead.
        If nom_usu_term4 <> "" Then
            ult_Acceso.usu_e.Text = nom_usu_term4
            ' Now() is converted to text with the current culture's format when assigned to the
            ' label.
            ult_Acceso.fecha_E.Text = Now()
            usu_e.Text = nom_usu_term4
            ' Shows the description from terminal 4's desc4 box, so this panel always names
            ' terminal 4 for these events.
            ult_Acceso.t_e.Text = desc4.Text
            ' Events with a nonzero door are labelled "Acceso", and all others keep the caller's
            ' tipo4. The test compares puerta4 with both "0" and 0, and both must differ for a
            ' door event.
            ult_Acceso.tipo_e.Text = If(puerta4 <> "0" And puerta4 <> 0, "Acceso", tipo4)

            Try
                If My.Settings.no_Foto <> "1" Then
                    ' Any exception here only blanks the photo so that the rest of the refresh still runs.
                    Bytes_imagen(imagen_u_t_4, "imagen", ult_Acceso.foto_e)
                End If
            Catch ex As Exception
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else
            ' Without a name, the access code is shown in place of the user. The date, terminal,
            ' type and photo fields of ult_Acceso are not touched on this path, so they keep the
            ' previous event's values.
            ult_Acceso.usu_e.Text = cod_acc_term_4
            usu_e.Text = cod_acc_term_4
        End If
        ' A grant that arrived with door "0" was rewritten to "4", so every "0,1,2,si" event takes
        ' the door-style text here. A denial with door "0" falls through to the plain resultado
        ' line.
        If puerta4 <> "0" And puerta4 <> 0 Then
            ' An empty or Nothing resultado with a door set is shown as a denial. This covers a
            ' door number that reached here without any branch producing text.
            If resultado <> "" Then
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta4 & " resultado: " & resultado
            Else
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta4 & " resultado: ACCESO DENEGADO"
            End If
        Else
            ' For incident and clocking events the panel shows resultado as built above. If no
            ' branch matched, it is Nothing and the label ends up empty.
            ult_Acceso.datos_e.Text = resultado
        End If


        ' Called before the *_mostrar fields are overwritten below, so while it runs those fields
        ' still hold the values from the previous event.
        reubicacion_De_Datos()
        usu_mostrar = nom_usu_term4
        If puerta4 <> "0" And puerta4 <> 0 Then
            ' tipo4 is set to "Acceso" here, before the tt4 check further down reads it, so door
            ' events count as access events for that decision.
            tipo4 = "Acceso"
            If resultado <> "" Then
                datos_mostrar = "Puerta Nº " & puerta4 & " resultado: " & resultado
            Else
                datos_mostrar = "Puerta Nº " & puerta4 & " resultado: ACCESO DENEGADO"
            End If
        Else
            ' Non-door events pass their result text through unchanged, for example an incident
            ' line such as "Abierta Inci N12: <name>".
            datos_mostrar = resultado
        End If
        ' A fresh Now is used, so fecha_mostrar can differ slightly from the time stored in
        ' accesos and shown in the status bar.
        fecha_mostrar = Now
        term_mostrar = desc4.Text
        tipo_mostrar = tipo4
        ' The photo data for terminal 4's current user is passed along with the other *_mostrar
        ' values.
        imagen_mostrar = imagen_u_t_4

        If resultado <> "" Then
            ' The result is always written to terminal 4's own controller, whichever KBIOMAXctl
            ' object opened the relay. Nothing is written when resultado is empty or Nothing.
            ret = KBIOMAXctl4.WriteDisplay2(resultado, 35, 2)
        End If
        ' When seg_fich4 is "1", the menu path, Timer5 and the user id stay as they are. Any other
        ' value, including the "0" set by the "0,2,2,2,si" branch, resets them.
        If seg_fich4 <> "1" Then
            ' Returning the menu path to "0" means the next call starts from that state unless the
            ' caller sets a new path.
            num_menu_term_4 = "0"
            ' This is the form's own Timer5, not the ventcontrol.Timer5 used for door 5 above.
            Timer5.Enabled = True
            ' The user id is kept only when tt4 is "2" and the event was an access. Otherwise it
            ' is replaced with "----". A clocking event with tt4 "2" still clears the id because
            ' tipo4 is not "Acceso" then.
            If tt4.Text = "2" And tipo4 = "Acceso" Then
            Else
                id_usu_term4 = "----"
            End If
        Else

        End If
        ' Reset on every path that reaches here, so the next event begins with door "0" and type
        ' "Fichaje" unless the caller sets them again.
        puerta4 = "0"
        tipo4 = "Fichaje"

        ' For door events datos_mostrar already contains resultado, so the result appears twice.
        ' Door 3 granted gives "Terminal 4 - Puerta Nº 3 resultado: Apertura Concedida, <name> -
        ' Apertura Concedida, <name>".
        insertar_notificacion("Terminal 4 - " & datos_mostrar & " - " & resultado, "1")
    End Sub
End Class
