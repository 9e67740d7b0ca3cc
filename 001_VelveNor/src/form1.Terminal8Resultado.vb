' Reports the outcome of one interaction on terminal 8 and acts on it; the interaction's path
' through the terminal's menu arrives as the string num_menu_term_8. The incident and clock-in
' paths only compose a message. The granted-access path picks that door's row of on-form settings,
' activates a relay on whichever of KBIOMAXctl1 to KBIOMAXctl15 the door names, and updates
' antipassback state. Both the granted and the denied path write a row to the MySQL accesos table
' and update the status bar and tray balloon. Every path except "0,0,2,1" then refreshes the
' last-access panel, the shared *_mostrar fields and terminal 8's display, and resets per-terminal
' state, so the caller must fill nom_usu_term8, id_usu_term8, puerta8, tipo8 and imagen_u_t_8
' before each call.
Imports System.Math
Imports NITGEN.SDK.NBioBSP
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' num_menu_term_8 picks the branch, and each branch reads the shared terminal-8 fields and
    ''' mostly differs in how it builds datos_a_term8. The door branches also write to accesos and
    ''' set the status bar and balloon before leaving the Select. Everything after the Select is one
    ''' shared tail. It publishes datos_a_term8 to the last-access panel, the *_mostrar fields and
    ''' terminal 8's display, then resets puerta8 to "0" and tipo8 to "Fichaje". State set for one
    ''' call therefore does not carry into the next unless the caller sets it again.
    ''' </summary>
    Private Sub ShowWelcome8(ByVal sUserName As String)
        ' Declared without a value, so it is Nothing until a branch assigns it. VB treats a
        ' Nothing string as equal to "", so on the path that leaves it unassigned (the empty Case
        ' Else) every later datos_a_term8 <> "" test is false and WriteDisplay2 is not called.
        Dim datos_a_term8 As String
        ' Receives the byte returned by each ActivateRelay and WriteDisplay2 call; every call
        ' overwrites the previous value.
        Dim ret As Byte
        ' The menu path is matched as a whole string, so "0,2,1" and "0,2,1,1" are separate cases.
        ' A path with extra or missing segments falls to the empty Case Else at the bottom and
        ' only runs the shared tail.
        Select Case num_menu_term_8
            Case "0,0,2,1"
                ' Leaves before the shared tail. tTOutFinMis, the panel, the display and the
                ' notification are untouched, and num_menu_term_8, puerta8 and tipo8 keep whatever
                ' they held, because the resets that normally clear them live in that tail.
                Exit Sub
            Case "0,0,2,1,1"
                ' The text is the status, the fixed tag " Inci N", the incident number, a colon
                ' and the user name. For example, estinciden_term8 "A", inci_term8 "7" and
                ' nom_usu_term8 "U" give "A Inci N7: U". No door, relay or database work happens
                ' here; the text only reaches the panel, display and notification in the tail.
                datos_a_term8 = estinciden_term8 + " Inci N" + inci_term8 + ": " + nom_usu_term8
            Case "0,0b,2,1,1"
                ' Same layout as the previous case with the shorter tag " N": "A", "7" and "U"
                ' give "A N7: U".
                datos_a_term8 = estinciden_term8 + " N" + inci_term8 + ": " + nom_usu_term8
            Case "0,2,1"
                ' Joins the clock time, Estado8 and the name with a space and a colon, so "T", "S"
                ' and "U" give "T S: U". Whether the tail then resets the menu depends on
                ' seg_fich8 as left by earlier code.
                datos_a_term8 = tiempo_fichaje_term8 + " " + Estado8 + ": " + nom_usu_term8
            Case "0,2,2,2,si"
                ' Builds the same clock-in text as "0,2,1"; this path differs only by the
                ' assignment on the next line.
                datos_a_term8 = tiempo_fichaje_term8 + " " + Estado8 + ": " + nom_usu_term8
                ' Setting seg_fich8 to "0" makes the tail's seg_fich8 <> "1" test pass. On this
                ' path the menu therefore returns to "0", Timer14 is enabled and the user id is
                ' replaced with "----", unless the tt8/Acceso exception there applies.
                seg_fich8 = "0"
            ' Granted-access path, run in a fixed order: normalise the door number, act on that
            ' door's settings, write the accesos row, then update the status bar and balloon. The
            ' shared tail follows. The per-door work comes first so that datos_a_term8 already
            ' holds the granted, blocked or wrong-door text when it is logged.
            Case "0,1,2,si"
                ' A door number of "0" is rewritten to "8" before the per-door Select. That Select
                ' then uses door 8's row of settings (estinip8, ipp8, rp8, segaper8, es8), and the
                ' log, status bar and tail all report door 8. Any other value passes through
                ' unchanged.
                Select Case puerta8
                    Case "0"
                        puerta8 = "8"
                End Select
                ' puerta8 chooses which numbered set of on-form controls applies: estinipN, ippN,
                ' rpN, segaperN, esN, and ventcontrol's TimerN, usuN and imgN. Door N always reads
                ' the Nth set. Values other than "1" to "15" reach Case Else and are reported as a
                ' wrong door.
                Select Case puerta8
                    Case "1"
                        ' The door counts as blocked only when estinip1.Text is exactly "1"; empty
                        ' text, "0" or "1 " all take the grant path.
                        If estinip1.Text <> "1" Then
                            ' Enables ventcontrol.Timer1 and fills usu1, so the control window
                            ' shows who used door 1. Each door has its own timer, label and
                            ' picture box there, and the door number picks which set is touched.
                            ventcontrol.Timer1.Enabled = True
                            ventcontrol.usu1.Text = nom_usu_term8
                            ' The photo load has its own Try so that a bad or missing image only
                            ' blanks img1 and the relay calls after it still run. When no_Foto is
                            ' "1" no image is loaded and img1 keeps whatever it showed before.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img1)
                                End If
                            Catch ex4 As Exception : ventcontrol.img1.Image = Nothing
                            End Try
                            ' The prefix "Apertura Concedida, " is exactly 20 characters, the
                            ' width Mid later keeps for the log. The Resultado column therefore
                            ' stores the status alone, while the name goes to the usuario column.
                            ' The blocked, wrong-door and denied prefixes are padded with spaces
                            ' to the same 20 characters for the same reason.
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            ' ipp1 names which of KBIOMAXctl1 to KBIOMAXctl15 drives door 1. The
                            ' tests are separate Ifs, but ipp1.Text holds a single value, so at
                            ' most one fires. Matching is on exact text, so "03" or " 3" selects
                            ' none of them.
                            If ipp1.Text = "1" Then
                                ' The first argument is the relay number minus one and the second
                                ' is segaper times ten, both narrowed with CByte; rp1 "2" and
                                ' segaper "3" give ActivateRelay(1, 30). CByte raises
                                ' OverflowException outside 0 to 255, so rp1 must read as 1 to 256
                                ' and segaper as at most 25.5. Such an overflow propagates out of
                                ' this method before the accesos row is written.
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "8" Then
                                ' KBIOMAXctl8 is also the control the tail sends the result text
                                ' to with WriteDisplay2, so a door whose ipp value is "8"
                                ' activates a relay on the same control that shows the message.
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If
                            If ipp1.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                            End If

                            ' Antipassback bookkeeping runs only when the act_antipassback setting
                            ' is "1", and only for a granted door. Blocked, wrong-door and denied
                            ' results never change a user's antipassback state.
                            If My.Settings.act_antipassback = "1" Then
                                ' Starts as Nothing; if no arm below assigns it, neither "S" nor
                                ' "E" matches and no state change is made.
                                Dim es_ex As String
                                ' Inside Case "1", puerta8 is "1", so only the first arm can match
                                ' and es_ex always comes from es1.Text. The same fifteen-arm
                                ' lookup is repeated in every door case, and in each one only the
                                ' arm for that door is reachable.
                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                ' When es1 holds "S", CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK is
                                ' called with "F"; "E" calls it with "D"; any other text,
                                ' including empty, makes no call. The call passes id_usu_term8, so
                                ' the id must still be set here; the tail may replace it with
                                ' "----" only afterwards.
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door: no control-window update, photo, relay or antipassback
                            ' change. The attempt is still logged with resultado "Puerta
                            ' Bloqueada,   " (17 characters plus three spaces) and shown by the
                            ' tail.
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If

                    ' Door 2 follows door 1 step for step with the suffix-2 controls. Door 1's
                    ' second relay argument comes from segaper, while every other door reads
                    ' segaperN.
                    Case "2"
                        ' estinip2.Text "1" blocks door 2; any other text, including empty, grants
                        ' access.
                        If estinip2.Text <> "1" Then
                            ventcontrol.Timer2.Enabled = True
                            ' usu2 and img2 belong to the second set in ventcontrol, matching
                            ' Timer2 enabled just above.
                            ventcontrol.usu2.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img2)
                                End If
                            Catch ex4 As Exception : ventcontrol.img2.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            ' With ipp2 "5", only the KBIOMAXctl5 test in this chain fires.
                            If ipp2.Text = "1" Then
                                ' rp2 "1" and segaper2 "5" give ActivateRelay(0, 50): relay number
                                ' 1 becomes index 0, and five times ten gives 50.
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If
                            If ipp2.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                            End If

                            ' Same setting gate as door 1, reached only after the relay attempt,
                            ' so a change of antipassback state always follows a grant.
                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                ' puerta8 is "2" inside this case, so es2.Text decides which
                                ' state, if any, is written.
                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")

                                End Select
                            End If
                        Else
                            ' The blocked text is the same 20-character prefix as door 1. In
                            ' accesos, blocked rows for different doors differ only in the Puerta
                            ' column.
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 3 uses estinip3, ipp3, rp3, segaper3 and es3, and ventcontrol's third
                    ' timer, label and picture box.
                    Case "3"
                        If estinip3.Text <> "1" Then
                            ventcontrol.Timer3.Enabled = True
                            ventcontrol.usu3.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img3)
                                End If
                            Catch ex4 As Exception
                                ' Here the Catch body sits on its own line, with the same effect
                                ' as the one-line form used for the other doors: img3 is cleared
                                ' and execution continues to the relay calls.
                                ventcontrol.img3.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            ' rp3 "4" and segaper3 "1.5" give Val results 4 and 1.5, so the call
                            ' becomes ActivateRelay(3, 15). Val reads only a period as the decimal
                            ' mark, whatever the machine's culture.
                            If ipp3.Text = "1" Then
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If
                            If ipp3.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                            End If

                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                ' Only the "3" arm can match here, so es3.Text is what decides.
                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                ' es3 "E" calls CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8,
                                ' "D"); "S" passes "F".
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 3 is logged and displayed exactly like a blocked door
                            ' 1, apart from the door number.
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 4 repeats the pattern with estinip4, ipp4, rp4, segaper4, es4 and
                    ' ventcontrol's fourth set.
                    Case "4"
                        ' estinip4.Text must be exactly "1" to stop the grant; the check runs
                        ' before any window, photo or relay work.
                        If estinip4.Text <> "1" Then
                            ventcontrol.Timer4.Enabled = True
                            ventcontrol.usu4.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img4)
                                End If
                            Catch ex4 As Exception
                                ventcontrol.img4.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            ' segaper4 "25.5" gives 255, the largest value CByte accepts. "26"
                            ' gives 260, which raises OverflowException before ActivateRelay is
                            ' called.
                            If ipp4.Text = "1" Then
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If
                            If ipp4.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                            End If

                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                ' As in every door case, only an esN of "S" or "E" leads to a
                                ' call; es4 holding anything else leaves the user's antipassback
                                ' state as it was.
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 4 skips Timer4, usu4, img4 and every relay test.
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 5 uses estinip5, ipp5, rp5, segaper5, es5 and ventcontrol's fifth set.
                    Case "5"
                        ' Any estinip5 text other than "1" lets the grant steps below run.
                        If estinip5.Text <> "1" Then
                            ventcontrol.Timer5.Enabled = True
                            ventcontrol.usu5.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img5)
                                End If
                            Catch ex4 As Exception : ventcontrol.img5.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            ' Val("") is 0. An empty rp5 makes the relay index -1, which CByte
                            ' rejects; an empty segaper5 just passes 0 as the second argument.
                            If ipp5.Text = "1" Then
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If
                            If ipp5.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                            End If

                            ' The antipassback step only runs after a grant; it is skipped
                            ' entirely when act_antipassback is not "1".
                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 5 leaves ventcontrol's fifth set untouched.
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 6 uses estinip6, ipp6, rp6, segaper6, es6 and ventcontrol's sixth set.
                    Case "6"
                        ' "1" in estinip6 sends door 6 straight to the blocked message in the
                        ' Else.
                        If estinip6.Text <> "1" Then
                            ventcontrol.Timer6.Enabled = True
                            ventcontrol.usu6.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img6)
                                End If
                            Catch ex4 As Exception : ventcontrol.img6.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            If ipp6.Text = "1" Then
                                ' Val stops at the first character it cannot read, so rp6 "2a"
                                ' counts as 2 and the call targets index 1.
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If
                            If ipp6.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                            End If

                            ' puerta8 is "6" inside this case, so es6.Text is the only value the
                            ' lookup can return.
                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String
                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 6 is logged as "Puerta Bloqueada,   " with door "6".
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 7 uses estinip7, ipp7, rp7, segaper7, es7 and ventcontrol's seventh
                    ' set.
                    Case "7"
                        ' Door 7 is blocked only by estinip7.Text "1".
                        If estinip7.Text <> "1" Then
                            ventcontrol.Timer7.Enabled = True
                            ventcontrol.usu7.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img7)
                                End If
                            Catch ex4 As Exception : ventcontrol.img7.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            If ipp7.Text = "1" Then
                                ' CByte rounds halves to the nearest even number: segaper7 "0.25"
                                ' gives 2.5 and passes 2, while "0.75" gives 7.5 and passes 8.
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If
                            If ipp7.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                            End If

                            ' Runs after the relay tests, so an OverflowException in them would
                            ' skip this step as well as the log row.
                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 7 takes no relay or antipassback action.
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 8 is also where a puerta8 of "0" ends up, after the rewrite at the top
                    ' of this branch, so the "0" and "8" doors share these settings.
                    Case "8"
                        ' estinip8 "1" blocks both door 8 and the rewritten door "0".
                        If estinip8.Text <> "1" Then
                            ventcontrol.Timer8.Enabled = True
                            ventcontrol.usu8.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img8)
                                End If
                            Catch ex4 As Exception : ventcontrol.img8.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            If ipp8.Text = "1" Then
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "8" Then
                                ' ipp8 "8" targets KBIOMAXctl8, the same control the tail writes
                                ' the result message to.
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If
                            If ipp8.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                            End If

                            ' With puerta8 now "8", es8.Text is the value tested for "S" or "E".
                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 8 is reported as door 8 in the log even when the caller
                            ' passed "0".
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 9 uses estinip9, ipp9, rp9, segaper9, es9 and ventcontrol's ninth set.
                    Case "9"
                        ' The block test is the same exact comparison with "1" used for every
                        ' door.
                        If estinip9.Text <> "1" Then
                            ventcontrol.Timer9.Enabled = True
                            ventcontrol.usu9.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img9)
                                End If
                            Catch ex4 As Exception : ventcontrol.img9.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            ' Val skips blanks, so rp9 " 2" still reads as 2. ipp9, by contrast,
                            ' must match its text exactly, and " 9" matches no test in this chain.
                            If ipp9.Text = "1" Then
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If
                            If ipp9.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                            End If

                            ' Only the "9" arm is reachable here, so es9.Text is what gets tested.
                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 9 still produces a log row, a status-bar line and,
                            ' unless no_globos is "1", a balloon.
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 10 uses estinip10, ipp10, rp10, segaper10, es10 and ventcontrol's tenth
                    ' set.
                    Case "10"
                        ' estinip10.Text "1" is the only value that blocks door 10.
                        If estinip10.Text <> "1" Then
                            ventcontrol.Timer10.Enabled = True
                            ventcontrol.usu10.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img10)
                                End If
                            Catch ex4 As Exception : ventcontrol.img10.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            ' Comparisons are whole-string, so ipp10 "10" matches only the
                            ' KBIOMAXctl10 test and never the "1" test.
                            If ipp10.Text = "1" Then
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If
                            If ipp10.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                            End If

                            ' Gate on act_antipassback as for the other doors; es10 decides
                            ' whether a state is written.
                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 10 follows the same pattern as the other doors.
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 11 uses estinip11, ipp11, rp11, segaper11, es11 and ventcontrol's
                    ' eleventh set.
                    Case "11"
                        ' A grant here enables ventcontrol.Timer11, not the form's own timers.
                        If estinip11.Text <> "1" Then
                            ventcontrol.Timer11.Enabled = True
                            ventcontrol.usu11.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img11)
                                End If
                            Catch ex4 As Exception : ventcontrol.img11.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            ' As in every chain, the relay index is rp11 minus one: rp11 "4" with
                            ' segaper11 "2" gives ActivateRelay(3, 20).
                            If ipp11.Text = "1" Then
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If
                            If ipp11.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                            End If

                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                ' es11 empty, or holding any value other than "S" or "E", makes no
                                ' antipassback call.
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 11 leaves the user's antipassback state unchanged.
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 12 uses estinip12, ipp12, rp12, segaper12, es12 and ventcontrol's
                    ' twelfth set.
                    Case "12"
                        ' estinip12 "1 " with a trailing space is not "1", so the door is treated
                        ' as open.
                        If estinip12.Text <> "1" Then
                            ventcontrol.Timer12.Enabled = True
                            ventcontrol.usu12.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img12)
                                End If
                            Catch ex4 As Exception : ventcontrol.img12.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            ' rp12 "1" with segaper12 "10" gives ActivateRelay(0, 100).
                            If ipp12.Text = "1" Then
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If
                            If ipp12.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                            End If

                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                ' "S" in es12 passes "F", "E" passes "D", both with the current
                                ' id_usu_term8.
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 12 is logged with the 20-character blocked prefix and
                            ' door "12".
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 13 uses estinip13, ipp13, rp13, segaper13, es13 and ventcontrol's
                    ' thirteenth set.
                    Case "13"
                        ' Any estinip13 other than "1" grants access.
                        If estinip13.Text <> "1" Then
                            ventcontrol.Timer13.Enabled = True
                            ventcontrol.usu13.Text = nom_usu_term8
                            Try
                                ' A failure in Bytes_imagen only clears img13; the relay tests for
                                ' door 13 still run.
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img13)
                                End If
                            Catch ex4 As Exception : ventcontrol.img13.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            ' rp13 "3" with segaper13 "0.5" gives Val results 3 and 0.5, so the
                            ' call is ActivateRelay(2, 5).
                            If ipp13.Text = "1" Then
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If
                            If ipp13.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                            End If

                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                ' Only es13 can be tested here, because puerta8 is "13".
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 13 skips every step between the block test and the log
                            ' write.
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 14 uses estinip14, ipp14, rp14, segaper14, es14 and ventcontrol's
                    ' fourteenth set.
                    Case "14"
                        If estinip14.Text <> "1" Then
                            ' ventcontrol.Timer14 belongs to the control window; the form's own
                            ' Timer14, enabled in the tail, is a different timer.
                            ventcontrol.Timer14.Enabled = True
                            ventcontrol.usu14.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img14)
                                End If
                            Catch ex4 As Exception : ventcontrol.img14.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            If ipp14.Text = "1" Then
                                ' rp14 "3" with segaper14 "12" gives ActivateRelay(2, 120).
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If
                            If ipp14.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                            End If

                            ' es14 decides the antipassback call in the same way as for the other
                            ' doors.
                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String
                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 14 is logged and shown like the others, with door "14".
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Door 15 is the highest door number handled; "16" or anything else not listed
                    ' goes to Case Else.
                    Case "15"
                        ' estinip15.Text "1" blocks door 15.
                        If estinip15.Text <> "1" Then
                            ventcontrol.Timer15.Enabled = True
                            ventcontrol.usu15.Text = nom_usu_term8
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_8, "imagen", ventcontrol.img15)
                                End If
                            Catch ex4 As Exception : ventcontrol.img15.Image = Nothing
                            End Try
                            datos_a_term8 = "Apertura Concedida, " + nom_usu_term8
                            If ipp15.Text = "1" Then
                                ' rp15 "2" with segaper15 "4" gives ActivateRelay(1, 40) on
                                ' whichever control ipp15 names.
                                ret = KBIOMAXctl1.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "2" Then
                                ret = KBIOMAXctl2.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "3" Then
                                ret = KBIOMAXctl3.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "4" Then
                                ret = KBIOMAXctl4.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "5" Then
                                ret = KBIOMAXctl5.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "6" Then
                                ret = KBIOMAXctl6.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "7" Then
                                ret = KBIOMAXctl7.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "8" Then
                                ret = KBIOMAXctl8.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "9" Then
                                ret = KBIOMAXctl9.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "10" Then
                                ret = KBIOMAXctl10.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "11" Then
                                ret = KBIOMAXctl11.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "12" Then
                                ret = KBIOMAXctl12.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "13" Then
                                ret = KBIOMAXctl13.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "14" Then
                                ret = KBIOMAXctl14.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If
                            If ipp15.Text = "15" Then
                                ret = KBIOMAXctl15.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                            End If

                            If My.Settings.act_antipassback = "1" Then
                                Dim es_ex As String

                                Select Case puerta8
                                    Case "1"
                                        es_ex = es1.Text
                                    Case "2"
                                        es_ex = es2.Text
                                    Case "3"
                                        es_ex = es3.Text
                                    Case "4"
                                        es_ex = es4.Text
                                    Case "5"
                                        es_ex = es5.Text
                                    Case "6"
                                        es_ex = es6.Text
                                    Case "7"
                                        es_ex = es7.Text
                                    Case "8"
                                        es_ex = es8.Text
                                    Case "9"
                                        es_ex = es9.Text
                                    Case "10"
                                        es_ex = es10.Text
                                    Case "11"
                                        es_ex = es11.Text
                                    Case "12"
                                        es_ex = es12.Text
                                    Case "13"
                                        es_ex = es13.Text
                                    Case "14"
                                        es_ex = es14.Text
                                    Case "15"
                                        es_ex = es15.Text
                                End Select
                                ' Only es15 is reachable here; "S" and "E" map to "F" and "D".
                                Select Case es_ex
                                    Case "S"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "F")
                                    Case "E"
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term8, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 15 follows the same pattern as every other door.
                            datos_a_term8 = "Puerta Bloqueada,   " + nom_usu_term8
                        End If
                    ' Reached for door numbers outside "1" to "15", for example "16" or an empty
                    ' string. "0" never gets here because it was rewritten to "8". No relay or
                    ' antipassback work is done, but the row is still logged with that door value.
                    Case Else
                        ' "Puerta Erronea," is 15 characters and is padded with five spaces to 20,
                        ' so the logged resultado carries no name.
                        datos_a_term8 = "Puerta Erronea,     " + nom_usu_term8
                End Select
                ' Date and time are both taken from this one instant, so a row written at the
                ' stroke of midnight cannot pair one day's date with the next day's time.
                Dim ahora As Date = Now
                ' Produces a four-digit year, two-digit month and two-digit day joined by slashes,
                ' for the fecha column.
                Dim fecha As String = Format(ahora.Date, "yyyy/MM/dd")
                Try
                    Dim resultado_acceso As String
                    ' Keeps the first 20 characters: "Apertura Concedida, U" becomes "Apertura
                    ' Concedida, ". A text shorter than 20 characters is returned whole.
                    resultado_acceso = Mid(datos_a_term8, 1, 20)

                    ' Closing first means Open below never runs on a connection that is already
                    ' open.
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    ' If dbCon is Nothing, this call raises NullReferenceException. The Catch
                    ' below turns it into a notification, and the Finally's Nothing check keeps
                    ' the cleanup from raising a second time.
                    dbCon.Open()
                    Dim comando As MySqlCommand
                    comando = New MySqlCommand
                    ' Values are bound as named parameters below; no user text is concatenated
                    ' into the SQL.
                    comando.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    ' The two-argument If returns "" when id_usu_term8 is Nothing, so a missing id
                    ' is stored as an empty string; the same applies to name and door below.
                    comando.Parameters.AddWithValue("@codusuario", If(id_usu_term8, ""))
                    comando.Parameters.AddWithValue("@usuario", If(nom_usu_term8, ""))
                    comando.Parameters.AddWithValue("@fecha", fecha)
                    ' TimeSpan.ToString gives hh:mm:ss, plus a seven-digit fraction when the
                    ' fraction is nonzero; a time of 9:05:03.5 is stored as "09:05:03.5000000".
                    comando.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                    comando.Parameters.AddWithValue("@puerta", If(puerta8, ""))
                    comando.Parameters.AddWithValue("@resultado", resultado_acceso)
                    comando.CommandType = CommandType.Text
                    comando.Connection = dbCon
                    ' Inserts one row. Any failure from Open onwards jumps to the Catch, and the
                    ' status-bar and balloon updates after the Try still run.
                    comando.ExecuteNonQuery()
                Catch ex As Exception
                    ' The whole exception text, stack trace included, is passed on with flag "0";
                    ' the tail's normal notification uses "1".
                    insertar_notificacion("Error " & ex.ToString, "0")
                Finally
                    ' Runs after both success and failure, so the connection is always closed when
                    ' dbCon exists.
                    If Not dbCon Is Nothing Then dbCon.Close()
                End Try
                ' + binds tighter than &, so ", resultado: " + datos_a_term8 is joined first; the
                ' result is the same. The time shown comes from a fresh Now() and can differ
                ' slightly from the logged hora.
                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta8 & " por " & nom_usu_term8 & " a las " & Now() & ", resultado: " + datos_a_term8
                ' The title and text are set even when balloons are turned off, so they always
                ' hold the latest access.
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta8 & " por " & nom_usu_term8 & " a las " & Now() & ", resultado: " + datos_a_term8
                If My.Settings.no_globos <> "1" Then
                    ' A balloon is shown only when the no_globos setting is not "1".
                    NotifyIcon1.ShowBalloonTip(10)
                End If
            ' Denied path: puerta8 is not rewritten here, so "0" is logged as "0" and the tail
            ' treats it as a non-door result. No relay, control-window or antipassback work
            ' happens.
            Case "0,1,2,no"
                ' "ACCESO DENEGADO," is 16 characters, padded with four spaces to 20, so the
                ' logged resultado is the prefix alone.
                datos_a_term8 = "ACCESO DENEGADO,    " + nom_usu_term8
                Dim ahora As Date = Now
                Dim fecha As String = Format(ahora.Date, "yyyy/MM/dd")
                ' Closing before the Try means Open below starts from a closed connection.
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                Try
                    ' Here Open is inside the Try, so an Open failure is reported through
                    ' insertar_notificacion like any insert error.
                    dbCon.Open()
                    ' Mid keeps the first 20 characters, which is exactly the padded "ACCESO
                    ' DENEGADO,    ".
                    Dim resultado_acceso As String = Mid(datos_a_term8, 1, 20)
                    Dim comando As MySqlCommand
                    comando = New MySqlCommand
                    comando.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    ' Same parameters as the granted insert, each text value passed through If(…,
                    ' "") so a Nothing is stored as "".
                    comando.Parameters.AddWithValue("@codusuario", If(id_usu_term8, ""))
                    comando.Parameters.AddWithValue("@usuario", If(nom_usu_term8, ""))
                    comando.Parameters.AddWithValue("@fecha", fecha)
                    comando.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                    comando.Parameters.AddWithValue("@puerta", If(puerta8, ""))
                    comando.Parameters.AddWithValue("@resultado", resultado_acceso)
                    comando.CommandType = CommandType.Text
                    comando.Connection = dbCon
                    ' Writes one row per denied attempt.
                    comando.ExecuteNonQuery()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                End Try
                ' Unlike the granted path, the final Close sits after the Try rather than in a
                ' Finally; it runs after both a successful insert and a caught failure.
                dbCon.Close()
                ' Same status text as the granted path, with "ACCESO DENEGADO,    " and the name
                ' as the result.
                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta8 & " por " & nom_usu_term8 & " a las " & Now() & ", resultado: " + datos_a_term8
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta8 & " por " & nom_usu_term8 & " a las " & Now() & ", resultado: " + datos_a_term8
                ' The no_globos setting gates the balloon here too.
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(10)
                End If
            ' Any other menu path does nothing in the Select and goes straight to the tail with
            ' datos_a_term8 still Nothing.
            Case Else

        End Select
        ' Set on every path that reaches the tail, which excludes only "0,0,2,1".
        tTOutFinMis = 10
        ' A Nothing name also counts as empty here. In that case the panel shows cod_acc_term_8 in
        ' place of a name, and no photo is loaded.
        If nom_usu_term8 <> "" Then
            ult_Acceso.usu_e.Text = nom_usu_term8
            ' fecha_E gets the current date and time converted to text with the current culture.
            ult_Acceso.fecha_E.Text = Now()
            usu_e.Text = nom_usu_term8
            ' The terminal description comes from desc8.Text, the same value later copied to
            ' term_mostrar.
            ult_Acceso.t_e.Text = desc8.Text
            ' The If operator evaluates only the chosen branch. A nonzero door is labelled
            ' "Acceso", otherwise the current tipo8 is shown. On the granted path a door "0" has
            ' already become "8", so it shows "Acceso".
            ult_Acceso.tipo_e.Text = If(puerta8 <> "0" And puerta8 <> 0, "Acceso", tipo8)
            Try
                If My.Settings.no_Foto <> "1" Then
                    ' A failed photo load here only blanks foto_e.
                    Bytes_imagen(imagen_u_t_8, "imagen", ult_Acceso.foto_e)
                End If
            Catch
                ' A failed photo load here leaves foto_e empty rather than showing a previous
                ' user's picture.
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else
            ' With no name, the panel's user field and the form's usu_e both show cod_acc_term_8
            ' instead.
            ult_Acceso.usu_e.Text = cod_acc_term_8
            usu_e.Text = cod_acc_term_8
        End If
        ' For door results the text is prefixed with the door number: door "3" and "Puerta
        ' Bloqueada,   U" give "Puerta Nº 3 resultado: Puerta Bloqueada,   U". An empty message
        ' falls back to "ACCESO DENEGADO".
        If puerta8 <> "0" And puerta8 <> 0 Then
            If datos_a_term8 <> "" Then
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta8 & " resultado: " & datos_a_term8
            Else
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta8 & " resultado: ACCESO DENEGADO"
            End If
        Else
            ' Non-door results (incident and clock-in paths) show the message on its own; a
            ' Nothing message leaves the field empty.
            ult_Acceso.datos_e.Text = datos_a_term8
        End If
        ' Runs before the *_mostrar fields below are assigned, so anything it reads from them
        ' still holds the values from the previous call.
        reubicacion_De_Datos()
        usu_mostrar = nom_usu_term8
        If puerta8 <> "0" And puerta8 <> 0 Then
            ' Set here so that tipo_mostrar and the tt8 test below see "Acceso" for any door
            ' result, including blocked, wrong and denied ones.
            tipo8 = "Acceso"
            If datos_a_term8 <> "" Then
                ' Same composition as datos_e above, so the panel and datos_mostrar always agree.
                datos_mostrar = "Puerta Nº " & puerta8 & " resultado: " & datos_a_term8
            Else
                datos_mostrar = "Puerta Nº " & puerta8 & " resultado: ACCESO DENEGADO"
            End If
        Else
            datos_mostrar = datos_a_term8
        End If
        ' Another fresh Now(), independent of the time written to accesos and of the panel's
        ' fecha_E.
        fecha_mostrar = Now()
        ' term_mostrar and desc8.Text match here; the next three fields carry the user type, type
        ' and image for whatever reads them.
        term_mostrar = desc8.Text
        tipo_mostrar = tipo8
        ' imagen_u_t_8 is passed on as it is, the same value used for the photo loads above.
        imagen_mostrar = imagen_u_t_8
        If datos_a_term8 <> "" Then
            ' Sends the full message, name included, to terminal 8's own KBIOMAXctl8. Unlike the
            ' log, it is not cut to 20 characters. Skipped when the message is empty or Nothing.
            ret = KBIOMAXctl8.WriteDisplay2(datos_a_term8, 35, 2)
        End If
        ' seg_fich8 "1" keeps the menu path and user id for the next call; any other value,
        ' including the "0" set by the "0,2,2,2,si" path, resets them.
        If seg_fich8 <> "1" Then
            ' Puts terminal 8's menu back to "0". A later call with this value matches no case and
            ' only runs the tail.
            num_menu_term_8 = "0"
            ' Timer14 here is the form's own timer, not ventcontrol.Timer14.
            Timer14.Enabled = True
            ' The Then part is empty on purpose: the id is kept only when tt8 is "2" and this was
            ' a door result. tt8 "2" after any door result keeps id_usu_term8; tt8 "1" replaces it
            ' with "----".
            If tt8.Text = "2" And tipo8 = "Acceso" Then
            Else
                id_usu_term8 = "----"
            End If
        End If
        ' Clears the door and type so the next call starts from door "0" and "Fichaje" unless the
        ' caller sets them. That is why clock-in paths normally reach the tail with door "0".
        puerta8 = "0"
        tipo8 = "Fichaje"
        ' Flag "1" separates this routine message from the "0" error notifications. For a granted
        ' door 3 the text reads "Terminal 8 - Puerta Nº 3 resultado: Apertura Concedida, U -
        ' Apertura Concedida, U". String + treats a Nothing message as "".
        insertar_notificacion("Terminal 8 - " + datos_mostrar + " - " + datos_a_term8, "1")
    End Sub
End Class
