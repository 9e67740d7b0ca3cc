' Turns the menu state that terminal 9 has reached into a result message, acts on it and records
' it. The path string in num_menu_term_9 picks the branch. Incident and clock-in paths only build
' text. The granted-access path finds one of fifteen doors, pulses its relay on the controller
' that door's settings name, and may update antipassback state. Granted and denied access also add
' a row to the MySQL accesos table. Every branch but the first then fills the last-access panel
' and the shared *_mostrar values, writes the text to controller 9's display and resets the
' terminal-9 state.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes its input from terminal-9 variables: num_menu_term_9, puerta9, nom_usu_term9,
    ''' id_usu_term9, imagen_u_t_9, seg_fich9 and the per-door form controls. It leaves its result
    ''' in txt, in the last-access form and in the *_mostrar variables. Callers must set those
    ''' variables for the current event before calling. On return puerta9 is "0" and tipo9 is
    ''' "Fichaje" whichever branch ran, except after the early exit for "0,0,2,1", which changes
    ''' nothing.
    ''' </summary>
    Private Sub ShowWelcome9(ByVal sUserName As String)
        ' Receives the Byte status returned by ActivateRelay and WriteDisplay2. Each call
        ' overwrites it, so after the method it holds only the result of the last call made.
        Dim r As Byte
        ' Holds the message for this event. It is shown in the status strip, in the balloon, on
        ' the last-access panel and on controller 9's display, and its first 20 characters are
        ' stored in accesos.Resultado. A branch that assigns nothing leaves it as Nothing, which
        ' VB string comparison treats as equal to "", so every later txt <> "" test is False in
        ' that case.
        Dim txt As String

        ' Path "0,0,2,1" returns at once. No text is built, no row is logged and nothing is
        ' written to the display. None of the resets at the end run either, so puerta9, tipo9,
        ' num_menu_term_9, id_usu_term9 and tTOutFinMis all keep the values they had on entry.
        If num_menu_term_9 = "0,0,2,1" Then
            Exit Sub

        ElseIf num_menu_term_9 = "0,0,2,1,1" Then
            ' Incident result built from three values. For example, estinciden_term9 "X",
            ' inci_term9 "3" and nom_usu_term9 "U1" give "X Inci N3: U1". Nothing is logged to
            ' accesos on this path, but the panel, display and resets below still apply.
            txt = estinciden_term9 & " Inci N" & inci_term9 & ": " & nom_usu_term9

        ElseIf num_menu_term_9 = "0,0b,2,1,1" Then
            ' Same shape as the path above but with the shorter label, so the same inputs give "X
            ' N3: U1". The path text is compared exactly, "0b" included, so only that literal
            ' string reaches this branch.
            txt = estinciden_term9 & " N" & inci_term9 & ": " & nom_usu_term9

        ElseIf num_menu_term_9 = "0,2,1" Then

            ' Clock-in result: tiempo_fichaje_term9 "T1", Estado9 "S1" and name "U1" give "T1 S1:
            ' U1". seg_fich9 is not touched here, so whether the menu is reset at the end depends
            ' on the value it already had.
            txt = tiempo_fichaje_term9 & " " & Estado9 & ": " & nom_usu_term9

        ElseIf num_menu_term_9 = "0,2,2,2,si" Then
            ' Same text as path "0,2,1". The difference is the next step, which forces seg_fich9
            ' to "0".
            txt = tiempo_fichaje_term9 & " " & Estado9 & ": " & nom_usu_term9
            ' Setting seg_fich9 to "0" makes the reset block near the end run for this path. The
            ' menu goes back to "0", Timer15 starts, and id_usu_term9 is replaced unless the tt9
            ' and tipo9 check keeps it.
            seg_fich9 = "0"

        ElseIf num_menu_term_9 = "0,1,2,si" Then
            ' Turns a door number of "0" into "9" before the door lookup. The body runs at most
            ' once, because afterwards puerta9 is "9" and the condition fails. Any other value is
            ' left as it is. As a result, an access on this path without a door is handled, logged
            ' and displayed as door 9.
            Do While puerta9 = "0"
                puerta9 = "9"
            Loop
            ' Only the texts "1" to "15" reach a door case. Anything else, such as "16", "" or "
            ' 3", falls to Case Else. Each door case follows the same order: lock check,
            ' control-window timer and name, photo, granted text, relay pulse, then antipassback
            ' update.
            Select Case puerta9
                Case "1"
                    ' estinip1 reading "1" blocks door 1. Only the blocked text is produced: no
                    ' control-window update, no relay and no antipassback change. The access row
                    ' is still written after the Select with this 20-character status.
                    If estinip1.Text = "1" Then
                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ' Starts ventcontrol's Timer1 and puts the name in usu1, so door 1's slot
                        ' on ventcontrol shows this user. Every door N uses its own TimerN, usuN
                        ' and imgN on ventcontrol.
                        ventcontrol.Timer1.Enabled = True
                        ventcontrol.usu1.Text = nom_usu_term9
                        Try
                            ' The photo is loaded unless the no_Foto setting is exactly "1". Any
                            ' exception from the load is caught and only blanks img1, so the relay
                            ' and logging steps below still run for this access.
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img1)
                            End If
                        Catch ex As Exception
                            ventcontrol.img1.Image = Nothing
                        End Try


                        ' The granted text is set before any relay call, so it does not depend on
                        ' which controller, if any, matches below.
                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' ipp1 names which of KBIOMAXctl1 to KBIOMAXctl15 drives door 1; only the
                        ' controller whose number equals the text is called. The relay index is
                        ' rp1 minus one, and the time argument is segaper times ten. So ipp1 "4",
                        ' rp1 "2" and segaper "3" call KBIOMAXctl4.ActivateRelay(1, 30). Val reads
                        ' leading digits and returns 0 for empty text, so an empty rp1 passes
                        ' index -1.
                        If ipp1.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        ' All fifteen If tests are evaluated even after one matches. Because the
                        ' compared texts are distinct, at most one ActivateRelay call is made per
                        ' access.
                        If ipp1.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)

                        End If
                        If ipp1.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        ' Antipassback bookkeeping runs only when the act_antipassback setting is
                        ' exactly "1", and only after a granted access. A blocked door never
                        ' reaches it.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            ' Inside Case "1", puerta9 is "1" and nothing between changes it, so
                            ' this lookup picks es1. The same fifteen-way table is repeated inside
                            ' every door case.
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            ' "S" moves the user to "F" and "E" moves the user to "D". Any other
                            ' es text, including "", leaves the stored state unchanged. entrada_salida cannot
                            ' stay unset here, because puerta9 is always "1" to "15" inside a door
                            ' case.
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 2 repeats door 1's steps with its own controls: estinip2 for the lock,
                ' Timer2, usu2 and img2 on ventcontrol, ipp2, rp2 and segaper2 for the relay, and
                ' es2 for antipassback.
                Case "2"
                    ' A blocked door 2 leaves ventcontrol's door-2 slot untouched, so it keeps
                    ' showing whoever was granted there before.
                    If estinip2.Text = "1" Then
                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer2.Enabled = True
                        ventcontrol.usu2.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                ' Same no_Foto switch as door 1. On an exception, img2 is cleared
                                ' so an earlier user's photo is not left next to the new name in
                                ' usu2.
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img2)
                            End If
                        Catch ex As Exception
                            ventcontrol.img2.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' Example: ipp2 "1", rp2 "1" and segaper2 "5" call
                        ' KBIOMAXctl1.ActivateRelay(0, 50). Several doors may name the same
                        ' controller and differ only in relay index, since each door's ipp text is
                        ' read on its own.
                        If ipp2.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        ' Same antipassback update as door 1. Here the lookup resolves to es2, so
                        ' door 2's own direction text decides between "F" and "D".
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 3 uses estinip3, Timer3, usu3, img3, ipp3, rp3, segaper3 and es3 in the
                ' same order as the doors above.
                Case "3"
                    If estinip3.Text = "1" Then

                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer3.Enabled = True
                        ventcontrol.usu3.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                ' The image source passed is imagen_u_t_9 for every door, so the
                                ' photo shown depends on the terminal-9 user, not on the door.
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img3)
                            End If
                        Catch ex As Exception
                            ventcontrol.img3.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' Example: ipp3 "15", rp3 "4" and segaper3 "2" call
                        ' KBIOMAXctl15.ActivateRelay(3, 20). The controller number and the door
                        ' number are independent.
                        If ipp3.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        ' Antipassback for door 3 reads es3. A value other than "S" or "E", such
                        ' as "", matches neither case and leaves the stored state as it is.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 4 keeps the same sequence with its own controls: estinip4, Timer4, usu4,
                ' img4, ipp4, rp4, segaper4 and es4.
                Case "4"
                    If estinip4.Text = "1" Then

                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer4.Enabled = True
                        ventcontrol.usu4.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img4)
                            End If
                        Catch ex As Exception
                            ventcontrol.img4.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' If ipp4 is empty, none of the fifteen tests match. No ActivateRelay call
                        ' is made, r keeps its earlier value, and the text still reads granted.
                        If ipp4.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        ' Door 4's update uses es4. id_usu_term9 identifies the user whose state
                        ' is changed, and it is still set at this point because any reset to
                        ' "----" happens only near the end.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 5 follows the same pattern: estinip5, Timer5, usu5, img5, ipp5, rp5,
                ' segaper5 and es5.
                Case "5"
                    If estinip5.Text = "1" Then

                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer5.Enabled = True
                        ventcontrol.usu5.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img5)
                            End If
                        Catch ex As Exception
                            ventcontrol.img5.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' Val accepts a period decimal point, so segaper5 "1.5" becomes 1.5 and
                        ' the time argument is 15. With ipp5 "5" and rp5 "1", this calls
                        ' KBIOMAXctl5.ActivateRelay(0, 15).
                        If ipp5.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        ' Antipassback for door 5 is decided by es5. The setting is read on each
                        ' access, so changing act_antipassback takes effect from the next granted
                        ' access.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 6 has the same steps as the others, except that usu6 is filled after the
                ' photo load instead of before it.
                Case "6"
                    If estinip6.Text = "1" Then

                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ' Timer6 is started before the photo load, so it runs even if loading the
                        ' photo throws.
                        ventcontrol.Timer6.Enabled = True
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img6)
                            End If
                        Catch ex As Exception
                            ventcontrol.img6.Image = Nothing
                        End Try

                        ' The name reaches usu6 even when the photo step fails, because the
                        ' exception is caught just above.
                        ventcontrol.usu6.Text = nom_usu_term9
                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' Example: ipp6 "2", rp6 "3" and segaper6 "4" call
                        ' KBIOMAXctl2.ActivateRelay(2, 40).
                        If ipp6.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        ' Door 6's direction comes from es6. "S" and "E" are the only texts that
                        ' cause a state change.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 7 uses estinip7, Timer7, usu7, img7, ipp7, rp7, segaper7 and es7.
                Case "7"
                    If estinip7.Text = "1" Then

                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer7.Enabled = True
                        ventcontrol.usu7.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img7)
                            End If
                        Catch ex As Exception
                            ventcontrol.img7.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' A two-digit relay number works the same way: rp7 "10" gives index 9.
                        ' With ipp7 "7" and segaper7 "1", this calls KBIOMAXctl7.ActivateRelay(9,
                        ' 10).
                        If ipp7.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        ' Door 7's update uses es7 and changes the state of id_usu_term9 only
                        ' after the relay call has been made.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 8 uses estinip8, Timer8, usu8, img8, ipp8, rp8, segaper8 and es8.
                Case "8"
                    If estinip8.Text = "1" Then
                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer8.Enabled = True
                        ventcontrol.usu8.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img8)
                            End If
                        Catch ex As Exception
                            ventcontrol.img8.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' The ipp tests compare text, not numbers. An ipp8 of "08" matches none of
                        ' them, so no relay is called even though Val would read it as 8.
                        If ipp8.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        ' Door 8's antipassback direction is read from es8.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 9 also handles accesses that arrived with puerta9 "0", because of the remap
                ' above. Those accesses use estinip9, ipp9, rp9, segaper9 and es9.
                Case "9"
                    If estinip9.Text = "1" Then
                        ' When estinip9 is "1", an access without a door is also reported as
                        ' blocked, because it was mapped to door 9.
                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer9.Enabled = True
                        ventcontrol.usu9.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img9)
                            End If
                        Catch ex As Exception
                            ventcontrol.img9.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' Example: ipp9 "9", rp9 "2" and segaper9 "6" call
                        ' KBIOMAXctl9.ActivateRelay(1, 60). Controller 9 is also the one that
                        ' receives the display text at the end.
                        If ipp9.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        ' Door 9's direction comes from es9, which also applies to accesses
                        ' remapped from door "0".
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 10 uses estinip10, Timer10, usu10, img10, ipp10, rp10, segaper10 and es10.
                Case "10"
                    If estinip10.Text = "1" Then

                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer10.Enabled = True
                        ventcontrol.usu10.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img10)
                            End If
                        Catch ex As Exception
                            ventcontrol.img10.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' A segaper10 of "0" or "" makes the time argument 0. With ipp10 "3" and
                        ' rp10 "1", this calls KBIOMAXctl3.ActivateRelay(0, 0).
                        If ipp10.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        ' Door 10's update reads es10. The Select Case on puerta9 here can only
                        ' pick "10".
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 11 uses estinip11, Timer11, usu11, img11, ipp11, rp11, segaper11 and es11.
                Case "11"
                    If estinip11.Text = "1" Then
                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer11.Enabled = True
                        ventcontrol.usu11.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img11)
                            End If
                        Catch ex As Exception
                            ventcontrol.img11.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' An rp11 of "0" gives relay index -1. For example, ipp11 "11" with
                        ' segaper11 "2" calls KBIOMAXctl11.ActivateRelay(-1, 20).
                        If ipp11.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        ' Door 11's direction is read from es11.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 12 uses estinip12, Timer12, usu12, img12, ipp12, rp12, segaper12 and es12.
                Case "12"
                    If estinip12.Text = "1" Then
                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer12.Enabled = True
                        ventcontrol.usu12.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img12)
                            End If
                        Catch ex As Exception
                            ventcontrol.img12.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' Leading or trailing spaces stop a match: ipp12 " 12" equals none of the
                        ' fifteen texts, so no controller is called.
                        If ipp12.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        ' Door 12's update is decided by es12.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 13 uses estinip13, Timer13, usu13, img13, ipp13, rp13, segaper13 and es13.
                Case "13"
                    If estinip13.Text = "1" Then
                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer13.Enabled = True
                        ventcontrol.usu13.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img13)
                            End If
                        Catch ex As Exception
                            ventcontrol.img13.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' Example: ipp13 "6", rp13 "5" and segaper13 "3" call
                        ' KBIOMAXctl6.ActivateRelay(4, 30).
                        If ipp13.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        ' Door 13's direction is read from es13.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 14 uses estinip14, Timer14, usu14, img14, ipp14, rp14, segaper14 and es14.
                Case "14"
                    If estinip14.Text = "1" Then
                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ventcontrol.Timer14.Enabled = True
                        ventcontrol.usu14.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img14)
                            End If
                        Catch ex As Exception
                            ventcontrol.img14.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' Example: ipp14 "14", rp14 "1" and segaper14 "10" call
                        ' KBIOMAXctl14.ActivateRelay(0, 100).
                        If ipp14.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        ' Door 14's update reads es14.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Door 15 is the last door case. It uses estinip15, ventcontrol.Timer15, usu15,
                ' img15, ipp15, rp15, segaper15 and es15.
                Case "15"
                    If estinip15.Text = "1" Then
                        txt = "Puerta Bloqueada,   " & nom_usu_term9
                    Else
                        ' This is ventcontrol's Timer15. It is a different timer from the form's
                        ' own Timer15, which is started near the end of the method.
                        ventcontrol.Timer15.Enabled = True
                        ventcontrol.usu15.Text = nom_usu_term9
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Call Bytes_imagen(imagen_u_t_9, "imagen", ventcontrol.img15)
                            End If
                        Catch ex As Exception
                            ventcontrol.img15.Image = Nothing
                        End Try

                        txt = "Apertura Concedida, " & nom_usu_term9
                        ' Example: ipp15 "1", rp15 "2" and segaper15 "8" call
                        ' KBIOMAXctl1.ActivateRelay(1, 80).
                        If ipp15.Text = "1" Then
                            r = KBIOMAXctl1.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "2" Then
                            r = KBIOMAXctl2.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "3" Then
                            r = KBIOMAXctl3.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "4" Then
                            r = KBIOMAXctl4.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "5" Then
                            r = KBIOMAXctl5.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "6" Then
                            r = KBIOMAXctl6.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "7" Then
                            r = KBIOMAXctl7.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "8" Then
                            r = KBIOMAXctl8.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "9" Then
                            r = KBIOMAXctl9.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "10" Then
                            r = KBIOMAXctl10.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "11" Then
                            r = KBIOMAXctl11.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "12" Then
                            r = KBIOMAXctl12.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "13" Then
                            r = KBIOMAXctl13.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "14" Then
                            r = KBIOMAXctl14.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "15" Then
                            r = KBIOMAXctl15.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        ' Door 15's direction comes from es15. After this the Select ends and
                        ' every door case, blocked or granted, continues to the logging below.
                        If My.Settings.act_antipassback = "1" Then
                            Dim entrada_salida As String
                            Select Case puerta9
                                Case "1"
                                    entrada_salida = es1.Text
                                Case "2"
                                    entrada_salida = es2.Text
                                Case "3"
                                    entrada_salida = es3.Text
                                Case "4"
                                    entrada_salida = es4.Text
                                Case "5"
                                    entrada_salida = es5.Text
                                Case "6"
                                    entrada_salida = es6.Text
                                Case "7"
                                    entrada_salida = es7.Text
                                Case "8"
                                    entrada_salida = es8.Text
                                Case "9"
                                    entrada_salida = es9.Text
                                Case "10"
                                    entrada_salida = es10.Text
                                Case "11"
                                    entrada_salida = es11.Text
                                Case "12"
                                    entrada_salida = es12.Text
                                Case "13"
                                    entrada_salida = es13.Text
                                Case "14"
                                    entrada_salida = es14.Text
                                Case "15"
                                    entrada_salida = es15.Text
                            End Select
                            Select Case entrada_salida
                                Case "S" 'Si esta en habilitado, le pongo en fuera
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "F")
                                Case "E"
                                    Call CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term9, "D")
                            End Select
                        End If
                    End If
                ' Any door text outside "1" to "15" gets this padded prefix plus the name. No
                ' photo, relay or antipassback step runs, but the row is still logged with the
                ' unmatched puerta9.
                Case Else
                    txt = "Puerta Erronea,     " & nom_usu_term9
            End Select

            'para insertar en la tabla accesos
            Dim cadfecha As String
            ' A single captured time feeds both the date and time columns, so the two values
            ' cannot fall on different days the way two separate Now calls around midnight could.
            Dim ahora As Date = Now
            ' Produces a four-digit year, two-digit month and two-digit day. In a .NET custom
            ' format, "/" is replaced by the current culture's date separator, so the stored text
            ' follows that setting.
            cadfecha = Format$(ahora.Date, "yyyy/MM/dd")

            Try
                ' Cargando la consulta sql a accesos
                Dim resultado_acceso As String
                ' Every status prefix on this path is exactly 20 characters long: "Apertura
                ' Concedida, ", "Puerta Bloqueada,   " and "Puerta Erronea,     ". Mid(txt, 1, 20)
                ' therefore stores the status and drops the user name.
                resultado_acceso = Mid(txt, 1, 20)

                ' Closing first means Open below starts from a closed connection; ADO.NET's Open
                ' throws if the connection is already open. If dbCon is Nothing, Open throws
                ' inside the Try, and the result is only a notification.
                If dbCon IsNot Nothing Then
                    dbCon.Close()
                End If

                dbCon.Open()
                ' A new command is built for each call. It is bound to dbCon only after its text
                ' and parameters are set.
                Dim insertSQL As New MySqlCommand()

                ' The values are passed as parameters, so names and door texts never become part
                ' of the SQL text. The six placeholders map one-to-one onto the listed accesos
                ' columns.
                insertSQL.CommandText _
                    = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                insertSQL.Parameters.AddWithValue("@codusuario", id_usu_term9)
                insertSQL.Parameters.AddWithValue("@usuario", nom_usu_term9)
                insertSQL.Parameters.AddWithValue("@fecha", cadfecha)
                ' The default TimeSpan text, such as "14:05:09.2500000": hours, minutes and
                ' seconds, plus seven fractional digits when the fraction is nonzero.
                insertSQL.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                ' This is the value after the remap, so an access entered with door "0" is stored
                ' as "9".
                insertSQL.Parameters.AddWithValue("@puerta", puerta9)
                insertSQL.Parameters.AddWithValue("@resultado", resultado_acceso)

                insertSQL.CommandType = CommandType.Text
                insertSQL.Connection = dbCon
                insertSQL.ExecuteNonQuery()

            Catch exc As Exception
                ' A failure to open the connection or to insert is reported through
                ' insertar_notificacion with the second argument "0". It does not stop the status
                ' strip or balloon updates below.
                insertar_notificacion("Error " & exc.ToString, "0")
            Finally
                ' Runs whether or not the insert failed, so the connection is not left open.
                If dbCon IsNot Nothing Then
                    dbCon.Close()
                End If
            End Try

            ' Now is read again here, so the time shown can differ slightly from the stored hora.
            ' Joining a Date into a string uses the current culture's date and time format.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta9 & " por " & nom_usu_term9 & " a las " & Now & ", resultado: " & txt
            ' The balloon title and text are set on every access, but the balloon is shown only
            ' when the no_globos setting is not "1".
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta9 & " por " & nom_usu_term9 & " a las " & Now & ", resultado: " & txt
            If My.Settings.no_globos <> "1" Then
                ' The argument is the balloon timeout in milliseconds.
                NotifyIcon1.ShowBalloonTip(10)
            End If


        ElseIf num_menu_term_9 = "0,1,2,no" Then
            ' The denied text is also padded to 20 characters, "ACCESO DENEGADO,    ", so
            ' Resultado gets only the status. No door lookup, relay or antipassback step runs on
            ' this path.
            txt = "ACCESO DENEGADO,    " & nom_usu_term9
            Dim fecha_denegado As String
            Dim ahora As Date = Now
            ' Uses the same yyyy/MM/dd form and the same single captured time as the granted path,
            ' so both paths store comparable date and time text.
            fecha_denegado = Format$(ahora.Date, "yyyy/MM/dd")
            ' Closed before opening for the same reason as on the granted path; here the Close
            ' sits outside the Try.
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If
            Try
                ' Open sits inside the Try, so a connection failure is only reported through
                ' insertar_notificacion and the updates below still run.
                dbCon.Open()
                Dim resultado_acceso As String
                resultado_acceso = Mid(txt, 1, 20)
                Dim insertSQL As New MySqlCommand()

                insertSQL.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                insertSQL.Parameters.AddWithValue("@codusuario", id_usu_term9)
                insertSQL.Parameters.AddWithValue("@usuario", nom_usu_term9)
                insertSQL.Parameters.AddWithValue("@fecha", fecha_denegado)
                insertSQL.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                ' puerta9 is not remapped on this path, so a door of "0" is stored as "0", whereas
                ' on the granted path it would have become "9".
                insertSQL.Parameters.AddWithValue("@puerta", puerta9)
                insertSQL.Parameters.AddWithValue("@resultado", resultado_acceso)
                insertSQL.CommandType = CommandType.Text
                insertSQL.Connection = dbCon
                insertSQL.ExecuteNonQuery()
            Catch exc As Exception
                ' The notification text starts with the method name here, while the granted path
                ' starts it with "Error ". Both pass "0" as the second argument.
                insertar_notificacion("ShowWelcome9 - " & exc.ToString, "0")
            End Try
            ' Runs after the Try whether the insert succeeded or not, so the connection is closed
            ' before the status updates.
            dbCon.Close()
            ' Same status-strip and balloon format as the granted path, with the door, the name,
            ' the current time and the full txt, name included.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta9 & " por " & nom_usu_term9 & " a las " & Now() & ", resultado: " & txt
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta9 & " por " & nom_usu_term9 & " a las " & Now() & ", resultado: " & txt
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(10)
            End If

        Else

        End If

        ' Every branch that reaches this point sets the value to 10; the early exit for "0,0,2,1"
        ' skips it. It is set to 10 again after the display write.
        tTOutFinMis = 10

        ' With a non-empty name, the last-access form gets the name, the current time, the
        ' terminal description, the event type and the photo. With an empty name, only the access
        ' code is shown, and the date, terminal, type and photo fields keep their earlier
        ' contents.
        If nom_usu_term9 <> "" Then
            ult_Acceso.usu_e.Text = nom_usu_term9
            ult_Acceso.fecha_E.Text = Now
            usu_e.Text = nom_usu_term9
            ' The terminal description and the event type go to the last-access panel along with
            ' the name; with a door set the type is "Acceso", as tipo_mostrar gets below.
            ult_Acceso.t_e.Text = desc9.Text
            ' The type is computed inline because tipo9 only becomes "Acceso" further down. And
            ' evaluates both tests, one on the text and one numeric, so a puerta9 of "00" passes
            ' the first, fails the second and shows tipo9 instead.
            ult_Acceso.tipo_e.Text = If(puerta9 <> "0" And puerta9 <> 0, "Acceso", tipo9)
            Try
                ' Same no_Foto switch as the door photos, applied to the last-access form's
                ' foto_e.
                If My.Settings.no_Foto <> "1" Then
                    ' A photo error only blanks the last-access photo, so the previous user's
                    ' image is not shown next to this name.
                    Call Bytes_imagen(imagen_u_t_9, "imagen", ult_Acceso.foto_e)
                End If
            Catch ex As Exception
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else
            ' With an empty name, the access code cod_acc_term_9 takes the name's place on both
            ' the last-access form and this form.
            ult_Acceso.usu_e.Text = cod_acc_term_9
            usu_e.Text = cod_acc_term_9
        End If
        ' A door counts as set when puerta9 is neither the text "0" nor numerically 0. After the
        ' granted path a "0" has already become "9", so this holds there. On the other paths
        ' puerta9 keeps whatever the caller left.
        If (puerta9 <> "0") And (puerta9 <> 0) Then
            ' With a door but no text, for example an unrecognized menu path where txt stays
            ' Nothing, the panel falls back to the denied wording.
            If txt <> "" Then
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta9 & " resultado: " & txt
            Else
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta9 & " resultado: ACCESO DENEGADO"
            End If
        Else
            ' Without a door, the panel shows txt alone, such as the incident or clock-in text.
            ' The result is empty when txt is Nothing.
            ult_Acceso.datos_e.Text = txt
        End If

        ' Called after the last-access form is filled and before the *_mostrar values below are
        ' updated for this event.
        reubicacion_De_Datos()

        ' Takes the name even when it is empty. Unlike the last-access form, it has no access-code
        ' fallback.
        usu_mostrar = nom_usu_term9
        If (puerta9 <> "0") And (puerta9 <> 0) Then
            ' tipo9 becomes "Acceso" here. Both tipo_mostrar and the tt9 check below read it
            ' before it is reset to "Fichaje" at the end.
            tipo9 = "Acceso"
            If txt <> "" Then
                ' Same wording as the last-access panel. datos_mostrar is also part of the final
                ' notification text.
                datos_mostrar = "Puerta Nº " & puerta9 & " resultado: " & txt
            Else
                datos_mostrar = "Puerta Nº " & puerta9 & " resultado: ACCESO DENEGADO"
            End If
        Else
            datos_mostrar = txt
        End If

        ' A further Now read, separate from the times already used for the panel and the log.
        fecha_mostrar = Now
        ' The terminal description, the same value that went to ult_Acceso.t_e when a name was
        ' present.
        term_mostrar = desc9.Text
        tipo_mostrar = tipo9


        ' Keeps the same value passed to Bytes_imagen, not the loaded picture.
        imagen_mostrar = imagen_u_t_9

        If txt <> "" Then
            ' Only controller 9 receives the text, whichever controller pulsed a door relay. The
            ' write is skipped when txt is empty or Nothing, for example on an unrecognized menu
            ' path.
            r = KBIOMAXctl9.WriteDisplay2(txt, 35, 2)
        End If

        ' Same value as before the panel updates, so the value seen after this method is 10 on
        ' every branch except the early exit.
        tTOutFinMis = 10
        ' The reset runs unless seg_fich9 is "1". Path "0,2,2,2,si" set it to "0" above; other
        ' paths leave it as the caller set it. When it is "1", the menu path and id_usu_term9
        ' carry over to the next call.
        If seg_fich9 <> "1" Then
            ' After this, the next call sees "0", which matches none of the branches above unless
            ' the menu path is changed first.
            num_menu_term_9 = "0"


            'comprueba tipo de fichaje
            Timer15.Enabled = True
            ' The Timer15 started just above belongs to this form, not to ventcontrol. The id is
            ' kept only when tt9 reads "2" and tipo9 was set to "Acceso" above; every other event
            ' replaces it with "----".
            If tt9.Text = "2" And tipo9 = "Acceso" Then

            Else
                id_usu_term9 = "----"

            End If

        End If

        ' These resets run on every branch that gets this far, whatever seg_fich9 holds. The next
        ' event therefore starts with no door and the type "Fichaje".
        puerta9 = "0"
        tipo9 = "Fichaje"
        ' Logged with the second argument "1", unlike the "0" used for database errors. When a
        ' door is set, datos_mostrar already contains txt, so the message carries it twice, for
        ' example "Puerta Nº 3 resultado: Apertura Concedida, U1 - Apertura Concedida, U1".
        insertar_notificacion("Terminal 9 - " & datos_mostrar & " - " & txt, "1")
    End Sub

End Class
