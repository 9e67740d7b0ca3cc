' Handles one event from terminal 12, driven by the menu state saved in num_menu_term_12. Each
' state builds a result text. The door-access state also picks a door, pulses a relay on one of
' fifteen KBIOMAXctl controllers and may update the user's antipassback state. Both access states
' log a row in the accesos table through the shared dbCon and update the status bar and tray
' balloon. Except for the early-return state, the method then fills the ult_Acceso labels and
' *_mostrar fields, writes the result to controller 12, may reset the menu state and user id, and
' ends by putting tipo12 back to "Fichaje" and puerta12 to "0".
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing: it reads its inputs from form fields (num_menu_term_12, nom_usu_term12,
    ''' id_usu_term12, puerta12, tipo12, seg_fich12 and the per-door text boxes) and writes its
    ''' outputs to form fields, to labels on ventcontrol and ult_Acceso, to the database and to the
    ''' controllers. Because it both reads and resets these shared fields, the values it sees depend
    ''' on the fields being set before it runs. Once it has run, the door, the type and possibly the
    ''' menu state are back at their defaults.
    ''' </summary>
    Private Sub ShowWelcome12(ByVal sUserName As String)

        ' Receives the value returned by whichever ActivateRelay call runs, and later by
        ' WriteDisplay2. Each call replaces the previous value, so after the method it holds only
        ' the last one.
        Dim resultado_antipass As Byte
        ' resultado starts as Nothing. If estado_menu matches none of the states, it stays Nothing through
        ' the whole tail.
        Dim resultado As String
        ' estado_menu is a snapshot of the menu state. The tail may reset num_menu_term_12, but every
        ' comparison here uses the value at entry.
        Dim estado_menu As String = num_menu_term_12


        ' The first matching string wins, and each comparison is an exact string match, so
        ' "0,0,2,1" and "0,0,2,1,1" are separate states even though one starts with the other.
        If estado_menu = "0,0,2,1" Then

            ' Leaves before the tail, so in this state nothing is logged or shown.
            ' num_menu_term_12, puerta12, tipo12, seg_fich12 and id_usu_term12 keep their values,
            ' and no notification is written.
            Return

        ElseIf estado_menu = "0,0,2,1,1" Then

            ' Incident text. For example, with estinciden_term12 "E", inci_term12 "3" and
            ' nom_usu_term12 "U" the result is "E Inci N3: U". This state writes no accesos row
            ' and fires no relay; only the tail runs.
            resultado = estinciden_term12 & " Inci N" & inci_term12 & ": " & nom_usu_term12

        ElseIf estado_menu = "0,0b,2,1,1" Then

            ' Same as the incident state above but with " N" in place of " Inci N", so the same
            ' inputs give "E N3: U". It also skips logging and relays.
            resultado = estinciden_term12 & " N" & inci_term12 & ": " & nom_usu_term12

        ElseIf estado_menu = "0,2,1" Then

            ' Punch result built from tiempo_fichaje_term12 and Estado12. With "08:00", "Entrada"
            ' and "U" it gives "08:00 Entrada: U". No database row is written here.
            resultado = tiempo_fichaje_term12 & " " & Estado12 & ": " & nom_usu_term12

        ElseIf estado_menu = "0,2,2,2,si" Then

            ' Same text as the "0,2,1" state. Unlike that state, this one also changes seg_fich12,
            ' which alters what the tail does.
            resultado = tiempo_fichaje_term12 & " " & Estado12 & ": " & nom_usu_term12
            ' Forces seg_fich12 to "0" so that the seg_fich12 <> "1" test in the tail is true,
            ' resetting num_menu_term_12 and starting Timer18 even if seg_fich12 was "1" on entry.
            seg_fich12 = "0"

        ElseIf estado_menu = "0,1,2,si" Then

            ' Runs at most two passes. Every door case from "1" to "15" and Case Else ends with
            ' Exit Do. Only case "0" falls through, and it rewrites puerta12 to "12", so the
            ' second pass always lands in case "12" and exits.
            Do
                Dim tienepuerta As String

                ' Copied to a local before the Select so that case "0" can safely assign puerta12
                ' without changing the value this pass is testing.
                tienepuerta = puerta12
                Select Case tienepuerta

                    ' Door "0" means no door was chosen; the code treats it as door 12, the
                    ' terminal's own door, and loops once more.
                    Case Is = "0"
                        puerta12 = "12"

                    ' Door 1. A grant happens only when estinip1.Text is not "1". Any other text,
                    ' including empty, lets the door open; exactly "1" gives the blocked result
                    ' instead.
                    Case Is = "1"

                        ' Everything up to the Else runs only on a grant: the ventcontrol panel
                        ' for door 1, the photo, the relay and the antipassback update. A blocked
                        ' door does none of these and only sets resultado.
                        If estinip1.Text <> "1" Then

                            ' The timer is started before the name and photo are set; the order of
                            ' these three panel steps does not affect the result text.
                            ventcontrol.Timer1.Enabled = True

                            ' Puts the user name into the door-1 panel of ventcontrol, so the
                            ' panel shows who opened the door.
                            ventcontrol.usu1.Text = nom_usu_term12

                            ' The Try covers only the photo load, so a failure there clears img1
                            ' and does not stop the relay or the log.
                            Try
                                ' With no_Foto set to "1" the load is skipped and img1 keeps
                                ' whatever image it showed before, which may belong to an earlier
                                ' user.
                                If My.Settings.no_Foto <> "1" Then
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img1)
                                End If
                            Catch ex As Exception
                                ' A failed photo load leaves img1 empty, so a stale photo from a
                                ' previous grant is never shown after an error.
                                ventcontrol.img1.Image = Nothing
                            End Try

                            ' The prefix "Apertura Concedida, " is exactly 20 characters, so the
                            ' 20-character texto logged later holds this prefix and not the name;
                            ' the name goes to the usuario column.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' ipp1 chooses which of the fifteen controllers drives door 1's relay.
                            ' The fifteen tests are separate Ifs, but only one can match a given
                            ' text. If ipp1 is none of "1" to "15", no relay is pulsed, yet
                            ' resultado still says granted and antipassback still runs.
                            If ipp1.Text = "1" Then
                                ' Both arguments come from text boxes through Val. With rp1 "2"
                                ' and segaper "3" the call is ActivateRelay(1, 30). The relay box
                                ' is 1-based on screen and 0-based here, so an empty rp1 gives
                                ' index -1 because Val("") is 0.
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            If ipp1.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            End If

                            ' Antipassback is applied only after the relay step and whether or not
                            ' any relay was pulsed; it depends only on the setting and on the
                            ' door's es box.
                            If My.Settings.act_antipassback = "1" Then

                                ' Declared without a value. If puerta12 matched no case it would
                                ' keep its default, but inside this branch puerta12 is always "1",
                                ' so it takes es1.Text.
                                Dim estadoPuerta As String

                                ' Selects on puerta12, which in this branch is always "1", so the
                                ' fifteen-way lookup always resolves to es1. The same lookup is
                                ' repeated in every door case.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" cause an update; any other text in the door's
                                ' es box, including empty, leaves the user's antipassback state as
                                ' it was.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' A door marked "S" records state "F" for the user id; the
                                        ' id comes from id_usu_term12, which the tail may later
                                        ' overwrite with "----".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' A door marked "E" records state "D" for the same user
                                        ' id.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result, padded with three spaces so that "Puerta Bloqueada,
                            ' " is 20 characters and the logged texto again stops before the name.
                            ' No panel, photo, relay or antipassback step runs.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If


                        ' Leaves the loop after door 1, granted or blocked, so the loop never runs
                        ' a second time for a real door number.
                        Exit Do

                    ' Door 2 follows the same steps as door 1 but uses estinip2, Timer2, usu2,
                    ' img2, ipp2, rp2 and segaper2. Changing one door's steps does not change the
                    ' others, since each door has its own copy of the code.
                    Case Is = "2"

                        ' Exactly "1" in estinip2 blocks door 2; any other value grants.
                        If estinip2.Text <> "1" Then
                            ' Starts the ventcontrol timer paired with door 2 before filling that
                            ' door's panel.
                            ventcontrol.Timer2.Enabled = True


                            ' Shows the user name in ventcontrol's door-2 panel.
                            ventcontrol.usu2.Text = nom_usu_term12
                            ' Only the photo load is guarded; a relay or database error is not
                            ' caught by this Try.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Loads the user's photo bytes from imagen_u_t_12 into img2.
                                    ' The same image field is used for every door, because it
                                    ' belongs to terminal 12 and not to the door.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img2)
                                End If
                            Catch ex As Exception
                                ' Clears img2 on any photo error so the panel does not keep an
                                ' older picture.
                                ventcontrol.img2.Image = Nothing
                            End Try

                            ' Same 20-character granted prefix as door 1, so the stored Resultado
                            ' column reads "Apertura Concedida, " for every granted door.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' ipp2 picks the controller. For example, ipp2 "7" with rp2 "1" and
                            ' segaper2 "5" calls KBIOMAXctl7.ActivateRelay(0, 50). Door number and
                            ' controller number need not match.
                            If ipp2.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            If ipp2.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            End If

                            ' Runs only when act_antipassback is exactly "1"; any other setting,
                            ' including empty, skips the state change.
                            If My.Settings.act_antipassback = "1" Then

                                ' Local to this door's block; each door case declares its own
                                ' estadoPuerta.
                                Dim estadoPuerta As String

                                ' puerta12 is "2" throughout this branch, so the lookup resolves
                                ' to es2.Text.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Maps the door's direction mark to the user's new state: "S"
                                ' gives "F" and "E" gives "D"; other marks change nothing.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' Records "F" for the user when door 2 is marked "S".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' Records "D" for the user when door 2 is marked "E".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback
                        Else
                            ' Blocked text for door 2; 20 characters before the name, like the
                            ' other fixed result prefixes.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 2.
                        Exit Do

                    ' Door 3 uses estinip3, Timer3, usu3, img3, ipp3, rp3 and segaper3, with the
                    ' same grant, relay and antipassback order as door 1.
                    Case Is = "3"

                        ' Grant test for door 3: blocked only when estinip3 reads "1".
                        If estinip3.Text <> "1" Then
                            ' Starts ventcontrol's Timer3 for the door-3 panel.
                            ventcontrol.Timer3.Enabled = True


                            ' Shows the user in the door-3 panel.
                            ventcontrol.usu3.Text = nom_usu_term12
                            ' Photo errors for door 3 are contained here and only blank img3.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Skipped when no_Foto is "1", in which case img3 is left as
                                    ' it was.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img3)
                                End If
                            Catch ex As Exception
                                ' Blanks img3 after a failed load.
                                ventcontrol.img3.Image = Nothing
                            End Try

                            ' Granted result for door 3; like every door, only the fixed prefix
                            ' reaches the log's Resultado column.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' Val keeps decimals, so segaper3 "2.5" with rp3 "4" and ipp3 "3"
                            ' gives KBIOMAXctl3.ActivateRelay(3, 25).
                            If ipp3.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            If ipp3.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            End If

                            ' Door 3 antipassback, under the same setting test as every door.
                            If My.Settings.act_antipassback = "1" Then
                                ' Takes es3.Text below, because puerta12 is "3" here.
                                Dim estadoPuerta As String

                                ' Resolves to es3 in this branch; the other fourteen cases cannot
                                ' match.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" marks on door 3 lead to an update.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 3 records "F" for id_usu_term12.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 3 records "D" for id_usu_term12.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 3, padded to 20 characters before the name.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 3.
                        Exit Do


                    ' Door 4 uses estinip4, Timer4, usu4, img4, ipp4, rp4 and segaper4.
                    Case Is = "4"

                        ' Door 4 opens unless estinip4 is exactly "1".
                        If estinip4.Text <> "1" Then

                            ' Starts Timer4 on ventcontrol for the door-4 panel.
                            ventcontrol.Timer4.Enabled = True


                            ' Shows the user name in the door-4 panel.
                            ventcontrol.usu4.Text = nom_usu_term12
                            ' Guards only the door-4 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Loads imagen_u_t_12 into img4 unless photos are turned off.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img4)
                                End If
                            Catch ex As Exception
                                ' A failed load leaves img4 empty.
                                ventcontrol.img4.Image = Nothing
                            End Try

                            ' Granted result for door 4.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' An empty segaper4 gives a time argument of 0, because Val("") is 0:
                            ' rp4 "3" and segaper4 "" with ipp4 "4" call
                            ' KBIOMAXctl4.ActivateRelay(2, 0).
                            If ipp4.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            If ipp4.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            End If

                            ' Antipassback for door 4, only when act_antipassback is "1".
                            If My.Settings.act_antipassback = "1" Then
                                ' Holds es4.Text once the lookup below runs.
                                Dim estadoPuerta As String

                                ' puerta12 is "4" in this branch, so es4 is read.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Marks other than "S" and "E" on door 4 change nothing.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 4 records "F" for the user.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 4 records "D" for the user.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 4.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 4.
                        Exit Do

                    ' Door 5 uses estinip5, Timer5, usu5, img5, ipp5, rp5 and segaper5.
                    Case Is = "5"

                        ' Door 5 opens unless estinip5 is "1".
                        If estinip5.Text <> "1" Then

                            ' Starts Timer5 on ventcontrol for the door-5 panel.
                            ventcontrol.Timer5.Enabled = True

                            ' Shows the user name in the door-5 panel.
                            ventcontrol.usu5.Text = nom_usu_term12
                            ' Guards only the door-5 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Fills img5 from imagen_u_t_12 when photos are on.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img5)
                                End If
                            Catch ex As Exception
                                ' Clears img5 on a failed load.
                                ventcontrol.img5.Image = Nothing
                            End Try
                            ' Granted result for door 5.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' An empty rp5 gives relay index -1 (0 - 1): ipp5 "5", rp5 "" and
                            ' segaper5 "2" call KBIOMAXctl5.ActivateRelay(-1, 20).
                            If ipp5.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            If ipp5.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            End If

                            ' Antipassback for door 5, under the same setting test.
                            If My.Settings.act_antipassback = "1" Then
                                ' Set from es5.Text below.
                                Dim estadoPuerta As String

                                ' Resolves to es5 because puerta12 is "5" here.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" on door 5 lead to an update.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 5 records "F".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 5 records "D".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 5.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 5.
                        Exit Do

                    ' Door 6 uses estinip6, Timer6, usu6, img6, ipp6, rp6 and segaper6.
                    Case Is = "6"


                        ' Door 6 opens unless estinip6 is "1".
                        If estinip6.Text <> "1" Then
                            ' Starts Timer6 on ventcontrol for the door-6 panel.
                            ventcontrol.Timer6.Enabled = True

                            ' Shows the user name in the door-6 panel.
                            ventcontrol.usu6.Text = nom_usu_term12
                            ' Guards only the door-6 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Fills img6 when photos are on.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img6)
                                End If
                            Catch ex As Exception
                                ' Clears img6 on a failed load.
                                ventcontrol.img6.Image = Nothing
                            End Try
                            ' Granted result for door 6.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' The time box is multiplied by 10 before the call: segaper6 "10" with
                            ' rp6 "2" and ipp6 "6" gives KBIOMAXctl6.ActivateRelay(1, 100).
                            If ipp6.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            If ipp6.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            End If

                            ' Antipassback for door 6.
                            If My.Settings.act_antipassback = "1" Then
                                ' Set from es6.Text below.
                                Dim estadoPuerta As String

                                ' puerta12 is "6" here, so es6 is read.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Other marks on door 6 leave the user's state alone.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 6 records "F".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 6 records "D".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 6.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 6.
                        Exit Do

                    ' Door 7 uses estinip7, Timer7, usu7, img7, ipp7, rp7 and segaper7.
                    Case Is = "7"

                        ' Door 7 opens unless estinip7 is "1".
                        If estinip7.Text <> "1" Then
                            ' Starts Timer7 on ventcontrol for the door-7 panel.
                            ventcontrol.Timer7.Enabled = True

                            ' Shows the user name in the door-7 panel.
                            ventcontrol.usu7.Text = nom_usu_term12
                            ' Guards only the door-7 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Fills img7 when photos are on.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img7)
                                End If
                            Catch ex As Exception
                                ' Clears img7 on a failed load.
                                ventcontrol.img7.Image = Nothing
                            End Try
                            ' Granted result for door 7.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' A door may use a controller numbered below its own: ipp7 "1", rp7
                            ' "1" and segaper7 "7" call KBIOMAXctl1.ActivateRelay(0, 70).
                            If ipp7.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            If ipp7.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            End If

                            ' Antipassback for door 7.
                            If My.Settings.act_antipassback = "1" Then
                                ' Set from es7.Text below.
                                Dim estadoPuerta As String

                                ' puerta12 is "7" here, so es7 is read.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" on door 7 cause an update.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 7 records "F".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 7 records "D".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 7.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 7.
                        Exit Do

                    ' Door 8 uses estinip8, Timer8, usu8, img8, ipp8, rp8 and segaper8.
                    Case Is = "8"

                        ' Door 8 opens unless estinip8 is "1".
                        If estinip8.Text <> "1" Then
                            ' Starts Timer8 on ventcontrol for the door-8 panel.
                            ventcontrol.Timer8.Enabled = True
                            ' Shows the user name in the door-8 panel.
                            ventcontrol.usu8.Text = nom_usu_term12
                            ' Guards only the door-8 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Fills img8 when photos are on.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img8)
                                End If
                            Catch ex As Exception
                                ' Clears img8 on a failed load.
                                ventcontrol.img8.Image = Nothing
                            End Try

                            ' Granted result for door 8.
                            resultado = "Apertura Concedida, " & nom_usu_term12


                            ' Val reads only the leading number, so rp8 "3a" counts as 3: with
                            ' ipp8 "8" and segaper8 "6" the call is KBIOMAXctl8.ActivateRelay(2,
                            ' 60).
                            If ipp8.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            If ipp8.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            End If

                            ' Antipassback for door 8.
                            If My.Settings.act_antipassback = "1" Then
                                ' Set from es8.Text below.
                                Dim estadoPuerta As String

                                ' puerta12 is "8" here, so es8 is read.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" on door 8 cause an update.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 8 records "F".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 8 records "D".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 8.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 8.
                        Exit Do

                    ' Door 9 uses estinip9, Timer9, usu9, img9, ipp9, rp9 and segaper9.
                    Case Is = "9"

                        ' Door 9 opens unless estinip9 is "1".
                        If estinip9.Text <> "1" Then
                            ' Starts Timer9 on ventcontrol for the door-9 panel.
                            ventcontrol.Timer9.Enabled = True
                            ' Shows the user name in the door-9 panel.
                            ventcontrol.usu9.Text = nom_usu_term12
                            ' Guards only the door-9 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Fills img9 when photos are on.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img9)
                                End If
                            Catch ex As Exception
                                ' Clears img9 on a failed load.
                                ventcontrol.img9.Image = Nothing
                            End Try

                            ' Granted result for door 9.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' segaper9 "1.5" becomes 15; with rp9 "2" and ipp9 "9" the call is
                            ' KBIOMAXctl9.ActivateRelay(1, 15).
                            If ipp9.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            If ipp9.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            End If

                            ' Antipassback for door 9.
                            If My.Settings.act_antipassback = "1" Then

                                ' Set from es9.Text below.
                                Dim estadoPuerta As String

                                ' puerta12 is "9" here, so es9 is read.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" on door 9 cause an update.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 9 records "F".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 9 records "D".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 9.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 9.
                        Exit Do


                    ' Door 10 uses estinip10, Timer10, usu10, img10, ipp10, rp10 and segaper10.
                    ' The tests compare whole strings, so "10" never matches door 1.
                    Case Is = "10"

                        ' Door 10 opens unless estinip10 is "1".
                        If estinip10.Text <> "1" Then
                            ' Starts Timer10 on ventcontrol for the door-10 panel.
                            ventcontrol.Timer10.Enabled = True
                            ' Shows the user name in the door-10 panel.
                            ventcontrol.usu10.Text = nom_usu_term12
                            ' Guards only the door-10 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Fills img10 when photos are on.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img10)
                                End If
                            Catch ex As Exception
                                ' Clears img10 on a failed load.
                                ventcontrol.img10.Image = Nothing
                            End Try

                            ' Granted result for door 10.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' ipp10 must be the exact text "10" to reach KBIOMAXctl10; with rp10
                            ' "2" and segaper10 "4" that gives ActivateRelay(1, 40). A value such
                            ' as "010" matches no test and pulses nothing.
                            If ipp10.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            If ipp10.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            End If

                            ' Antipassback for door 10.
                            If My.Settings.act_antipassback = "1" Then

                                ' Set from es10.Text below.
                                Dim estadoPuerta As String

                                ' puerta12 is "10" here, so es10 is read.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" on door 10 cause an update.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 10 records "F".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 10 records "D".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 10.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 10.
                        Exit Do

                    ' Door 11 uses estinip11, Timer11, usu11, img11, ipp11, rp11 and segaper11.
                    Case Is = "11"

                        ' Door 11 opens unless estinip11 is "1".
                        If estinip11.Text <> "1" Then
                            ' Starts Timer11 on ventcontrol for the door-11 panel.
                            ventcontrol.Timer11.Enabled = True
                            ' Shows the user name in the door-11 panel.
                            ventcontrol.usu11.Text = nom_usu_term12
                            ' Guards only the door-11 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Fills img11 when photos are on.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img11)
                                End If
                            Catch ex As Exception
                                ' Clears img11 on a failed load.
                                ventcontrol.img11.Image = Nothing
                            End Try
                            ' Granted result for door 11.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' With ipp11 "11", rp11 "1" and segaper11 "8" the call is
                            ' KBIOMAXctl11.ActivateRelay(0, 80).
                            If ipp11.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            If ipp11.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            End If

                            ' Antipassback for door 11.
                            If My.Settings.act_antipassback = "1" Then

                                ' Set from es11.Text below.
                                Dim estadoPuerta As String

                                ' puerta12 is "11" here, so es11 is read.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" on door 11 cause an update.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 11 records "F".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 11 records "D".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 11.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 11.
                        Exit Do

                    ' Door 12 is reached either by a real "12" or by the second pass after door
                    ' "0" was rewritten, so both events use the door-12 boxes and are logged with
                    ' Puerta "12".
                    Case Is = "12"

                        ' Door 12 opens unless estinip12 is "1".
                        If estinip12.Text <> "1" Then
                            ' Starts Timer12 on ventcontrol for the door-12 panel.
                            ventcontrol.Timer12.Enabled = True
                            ' Shows the user name in the door-12 panel.
                            ventcontrol.usu12.Text = nom_usu_term12
                            ' Guards only the door-12 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Fills img12 when photos are on.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img12)
                                End If
                            Catch ex As Exception
                                ' Clears img12 on a failed load.
                                ventcontrol.img12.Image = Nothing
                            End Try

                            ' Granted result for door 12.
                            resultado = "Apertura Concedida, " & nom_usu_term12


                            ' ipp12 "12" uses KBIOMAXctl12, the same controller that gets the
                            ' display write in the tail; rp12 "3" and segaper12 "2" give
                            ' ActivateRelay(2, 20).
                            If ipp12.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            If ipp12.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            End If

                            ' Antipassback for door 12.
                            If My.Settings.act_antipassback = "1" Then

                                ' Set from es12.Text below.
                                Dim estadoPuerta As String

                                ' puerta12 is "12" here, including after the door-0 rewrite, so
                                ' es12 is read.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" on door 12 cause an update.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 12 records "F".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 12 records "D".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback


                        Else
                            ' Blocked result for door 12.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 12; this is also where the door-0 path leaves.
                        Exit Do

                    ' Door 13 uses estinip13, Timer13, usu13, img13, ipp13, rp13 and segaper13.
                    Case Is = "13"

                        ' Door 13 opens unless estinip13 is "1".
                        If estinip13.Text <> "1" Then
                            ' Starts Timer13 on ventcontrol for the door-13 panel.
                            ventcontrol.Timer13.Enabled = True
                            ' Shows the user name in the door-13 panel.
                            ventcontrol.usu13.Text = nom_usu_term12
                            ' Guards only the door-13 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Fills img13 when photos are on.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img13)
                                End If
                            Catch ex As Exception
                                ' Clears img13 on a failed load.
                                ventcontrol.img13.Image = Nothing
                            End Try

                            ' Granted result for door 13.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' With ipp13 "2", rp13 "4" and segaper13 "3" the call is
                            ' KBIOMAXctl2.ActivateRelay(3, 30).
                            If ipp13.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            If ipp13.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            End If

                            ' Antipassback for door 13.
                            If My.Settings.act_antipassback = "1" Then


                                ' Set from es13.Text below.
                                Dim estadoPuerta As String

                                ' puerta12 is "13" here, so es13 is read.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" on door 13 cause an update.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 13 records "F".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 13 records "D".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 13.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If
                        ' Ends the loop for door 13.
                        Exit Do

                    ' Door 14 uses estinip14, Timer14, usu14, img14, ipp14, rp14 and segaper14.
                    Case Is = "14"

                        ' Door 14 opens unless estinip14 is "1".
                        If estinip14.Text <> "1" Then
                            ' Starts Timer14 on ventcontrol for the door-14 panel.
                            ventcontrol.Timer14.Enabled = True
                            ' Shows the user name in the door-14 panel.
                            ventcontrol.usu14.Text = nom_usu_term12
                            ' Guards only the door-14 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Fills img14 when photos are on.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img14)
                                End If
                            Catch ex As Exception
                                ' Clears img14 on a failed load.
                                ventcontrol.img14.Image = Nothing
                            End Try

                            ' Granted result for door 14.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' With ipp14 "14", rp14 "1" and segaper14 "0.5" the call is
                            ' KBIOMAXctl14.ActivateRelay(0, 5).
                            If ipp14.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            If ipp14.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            End If

                            ' Antipassback for door 14.
                            If My.Settings.act_antipassback = "1" Then


                                ' Set from es14.Text below.
                                Dim estadoPuerta As String

                                ' puerta12 is "14" here, so es14 is read.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" on door 14 cause an update.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 14 records "F".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 14 records "D".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")
                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 14.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If


                        ' Ends the loop for door 14.
                        Exit Do

                    ' Door 15 is the highest door handled; its boxes are estinip15, Timer15,
                    ' usu15, img15, ipp15, rp15 and segaper15.
                    Case Is = "15"

                        ' Door 15 opens unless estinip15 is "1".
                        If estinip15.Text <> "1" Then
                            ' Starts Timer15 on ventcontrol for the door-15 panel.
                            ventcontrol.Timer15.Enabled = True
                            ' Shows the user name in the door-15 panel.
                            ventcontrol.usu15.Text = nom_usu_term12
                            ' Guards only the door-15 photo load.
                            Try
                                If My.Settings.no_Foto <> "1" Then
                                    ' Fills img15 when photos are on.
                                    Bytes_imagen(imagen_u_t_12, "imagen", ventcontrol.img15)
                                End If
                            Catch ex As Exception
                                ' Clears img15 on a failed load.
                                ventcontrol.img15.Image = Nothing
                            End Try
                            ' Granted result for door 15.
                            resultado = "Apertura Concedida, " & nom_usu_term12

                            ' With ipp15 "15", rp15 "2" and segaper15 "3" the call is
                            ' KBIOMAXctl15.ActivateRelay(1, 30).
                            If ipp15.Text = "1" Then
                                resultado_antipass = KBIOMAXctl1.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "2" Then
                                resultado_antipass = KBIOMAXctl2.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "3" Then
                                resultado_antipass = KBIOMAXctl3.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "4" Then
                                resultado_antipass = KBIOMAXctl4.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "5" Then
                                resultado_antipass = KBIOMAXctl5.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "6" Then
                                resultado_antipass = KBIOMAXctl6.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "7" Then
                                resultado_antipass = KBIOMAXctl7.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "8" Then
                                resultado_antipass = KBIOMAXctl8.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "9" Then
                                resultado_antipass = KBIOMAXctl9.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "10" Then
                                resultado_antipass = KBIOMAXctl10.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "11" Then
                                resultado_antipass = KBIOMAXctl11.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "12" Then
                                resultado_antipass = KBIOMAXctl12.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "13" Then
                                resultado_antipass = KBIOMAXctl13.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "14" Then
                                resultado_antipass = KBIOMAXctl14.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            If ipp15.Text = "15" Then
                                resultado_antipass = KBIOMAXctl15.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            End If

                            ' Antipassback for door 15.
                            If My.Settings.act_antipassback = "1" Then


                                ' Set from es15.Text below.
                                Dim estadoPuerta As String

                                ' puerta12 is "15" here, so es15 is read.
                                Select Case puerta12
                                    Case Is = "1"
                                        estadoPuerta = es1.Text
                                    Case Is = "2"
                                        estadoPuerta = es2.Text
                                    Case Is = "3"
                                        estadoPuerta = es3.Text
                                    Case Is = "4"
                                        estadoPuerta = es4.Text
                                    Case Is = "5"
                                        estadoPuerta = es5.Text
                                    Case Is = "6"
                                        estadoPuerta = es6.Text
                                    Case Is = "7"
                                        estadoPuerta = es7.Text
                                    Case Is = "8"
                                        estadoPuerta = es8.Text
                                    Case Is = "9"
                                        estadoPuerta = es9.Text
                                    Case Is = "10"
                                        estadoPuerta = es10.Text
                                    Case Is = "11"
                                        estadoPuerta = es11.Text
                                    Case Is = "12"
                                        estadoPuerta = es12.Text
                                    Case Is = "13"
                                        estadoPuerta = es13.Text
                                    Case Is = "14"
                                        estadoPuerta = es14.Text
                                    Case Is = "15"
                                        estadoPuerta = es15.Text
                                End Select

                                ' Only "S" and "E" on door 15 cause an update.
                                Select Case estadoPuerta

                                    Case Is = "S"
                                        ' "S" on door 15 records "F".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "F")

                                    Case Is = "E"
                                        ' "E" on door 15 records "D".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term12, "D")

                                End Select

                            End If 'fin antipassback

                        Else
                            ' Blocked result for door 15.
                            resultado = "Puerta Bloqueada,   " & nom_usu_term12
                        End If


                        ' Ends the loop for door 15.
                        Exit Do
                    ' Any door text other than "0" to "15" lands here, for example "16" or an
                    ' empty string. No panel, relay or antipassback step runs, but the event is
                    ' still logged with that door text.
                    Case Else
                        ' "Puerta Erronea," plus five spaces makes 20 characters, so the logged
                        ' texto is only the padded prefix; the name still goes to the usuario
                        ' column.
                        resultado = "Puerta Erronea,     " & nom_usu_term12
                        ' Ends the loop for an unknown door.
                        Exit Do

                End Select
            Loop

            ' These names are declared inside this branch; the denied branch below declares its
            ' own set.
            Dim dia As Date
            Dim fecha As String
            Dim texto As String


            ' The date and hora columns both come from dia, one reading of the clock.
            dia = Now()
            ' The date is written as four-digit year, two-digit month and two-digit day, separated
            ' by slashes, taken from the same dia as the time.
            fecha = Format(dia.Date, "yyyy/MM/dd")
            ' Keeps the first 20 characters. Each fixed result prefix is exactly 20 characters, so
            ' for "Apertura Concedida, U" texto is "Apertura Concedida, " and the name is cut off.
            texto = Mid(resultado, 1, 20)

            ' Closes any connection left open so that the Open below does not fail on a connection
            ' that is already open. If dbCon is Nothing, this step is skipped.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If

            Try
                ' Open sits inside the Try, so a failure to connect goes to the notification below
                ' instead of stopping the method.
                dbCon.Open() 'abre la comunicacion con la base de datos
                ' A new command is built for each event, and all six values go in as parameters
                ' rather than being pasted into the SQL text.
                Dim comando As New MySqlCommand
                'Inserta ACCESOS
                comando.CommandText _
                     = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado)" _
                     & " values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                ' If(x, "") turns Nothing into an empty string for the id, the name, the door and
                ' the text, so a missing value is stored as empty.
                comando.Parameters.AddWithValue("@codusuario", If(id_usu_term12, ""))
                comando.Parameters.AddWithValue("@usuario", If(nom_usu_term12, ""))
                ' fecha is already a formatted string, so the column receives text in that slash
                ' format and not a date object.
                comando.Parameters.AddWithValue("@fecha", fecha)
                ' TimeSpan.ToString gives hours, minutes and seconds with a seven-digit fraction
                ' when the fraction is not zero; 9 h 5 min 3.25 s becomes "09:05:03.2500000".
                comando.Parameters.AddWithValue("@hora", dia.TimeOfDay.ToString)
                ' puerta12 here is the resolved door, so a door "0" event is stored as "12".
                comando.Parameters.AddWithValue("@puerta", If(puerta12, ""))
                comando.Parameters.AddWithValue("@resultado", If(texto, ""))

                comando.CommandType = CommandType.Text
                comando.Connection = dbCon
                ' Runs the insert; one row is added per call of this branch.
                comando.ExecuteNonQuery()
            Catch ex As Exception
                ' Any failure in opening, building or running the insert is reported through
                ' insertar_notificacion with "0", while the summary at the end of the method
                ' passes "1".
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try

            ' Closes the connection after the insert whether it succeeded or not; this call is
            ' outside the Try.
            dbCon.Close()
            'FIN INSERTAR ACCESOS
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta12 & " por " & nom_usu_term12 & " a las " & Now & ", resultado: " & resultado
            ' The balloon title and text are set on every logged event, even when balloons are
            ' turned off, so the NotifyIcon always holds the last event's text.
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            ' Now is read again here, so the time shown can differ slightly from the time stored
            ' in the row.
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta12 & " por " & nom_usu_term12 & " a las " & Now & ", resultado: " & resultado

            ' The balloon is shown only when no_globos is not "1".
            If My.Settings.no_globos <> "1" Then
                ' Passes 10 as the balloon timeout.
                NotifyIcon1.ShowBalloonTip(10)
            End If

        ElseIf estado_menu = "0,1,2,no" Then

            ' Denied result. "ACCESO DENEGADO," plus four spaces makes 20 characters, so the
            ' logged texto is the padded prefix without the name.
            resultado = "ACCESO DENEGADO,    " & nom_usu_term12

            ' Local names for this branch; they repeat the logging steps of the granted path.
            Dim dia As Date
            Dim fecha As String
            Dim texto As String


            ' One clock reading feeds both the date and the time of the denied row.
            dia = Now()
            ' Same slash date format as the granted path.
            fecha = Format(dia.Date, "yyyy/MM/dd")
            ' Cuts to 20 characters, which removes the user name as shown above.
            texto = Mid(resultado, 1, 20)

            ' Closes a leftover open connection before reopening.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If

            ' Connection and insert failures are caught and reported, and the method continues.
            Try
                ' Opens the shared connection for the denied row.
                dbCon.Open() 'abre la comunicacion con la base de datos
                ' A fresh parameterised command for the denied row.
                Dim comando As New MySqlCommand
                'Inserta ACCESOS
                comando.CommandText _
                     = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado)" _
                     & " values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                ' Nothing is stored as an empty string, as on the granted path.
                comando.Parameters.AddWithValue("@codusuario", If(id_usu_term12, ""))
                comando.Parameters.AddWithValue("@usuario", If(nom_usu_term12, ""))
                comando.Parameters.AddWithValue("@fecha", fecha)
                comando.Parameters.AddWithValue("@hora", dia.TimeOfDay.ToString)
                ' No door resolution happens in this state, so puerta12 is stored as it came in,
                ' and may be "0".
                comando.Parameters.AddWithValue("@puerta", If(puerta12, ""))
                comando.Parameters.AddWithValue("@resultado", If(texto, ""))

                comando.CommandType = CommandType.Text
                comando.Connection = dbCon
                ' Writes one denied row.
                comando.ExecuteNonQuery()
            Catch ex As Exception
                ' Reports any insert failure with flag "0".
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try

            ' Closes the connection outside the Try.
            dbCon.Close()
            'FIN INSERTAR ACCESOS
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta12 & " por " & nom_usu_term12 & " a las " & Now & ", resultado: " & resultado
            ' Same balloon title as the granted path.
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            ' Now is read again, so this time can differ from the stored hora.
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta12 & " por " & nom_usu_term12 & " a las " & Now & ", resultado: " & resultado

            ' Balloons are skipped when no_globos is "1".
            If My.Settings.no_globos <> "1" Then
                ' Shows the denied event with a timeout argument of 10.
                NotifyIcon1.ShowBalloonTip(10)
            End If

        End If

        ' Set on every path that reaches this point, including states that matched nothing.
        tTOutFinMis = 10
        ' In Visual Basic a Nothing string equals "", so a missing name takes the Else branch as
        ' well.
        If nom_usu_term12 <> "" Then
            ' Copies the name to the last-access form and to this form's usu_e.
            ult_Acceso.usu_e.Text = nom_usu_term12
            ' The access time shown is a fresh Now, read after the logging has finished.
            ult_Acceso.fecha_E.Text = Now
            ' Mirrors the name onto this form's own usu_e label.
            usu_e.Text = nom_usu_term12

            ' Shows terminal 12's description from desc12.
            ult_Acceso.t_e.Text = desc12.Text
            ' With a door set the type shown is "Acceso", as tipo_mostrar gets below.
            ult_Acceso.tipo_e.Text = If(puerta12 <> "0" And puerta12 <> 0, "Acceso", tipo12)
            ' A photo error here only blanks foto_e, so the previous image is not kept.
            Try
                ' The photo is loaded only when no_Foto is not "1"; otherwise foto_e keeps its old
                ' image.
                If My.Settings.no_Foto <> "1" Then
                    ' Loads the same imagen_u_t_12 bytes used for the ventcontrol panel.
                    Bytes_imagen(imagen_u_t_12, "imagen", ult_Acceso.foto_e)
                End If
            Catch ex As Exception
                ' Clears foto_e when the load throws.
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else

            ' Without a name, the access code cod_acc_term_12 is shown instead. fecha_E, t_e,
            ' tipo_e and foto_e are not touched, so they still show the previous event.
            ult_Acceso.usu_e.Text = cod_acc_term_12
            ' Mirrors the access code onto this form's usu_e.
            usu_e.Text = cod_acc_term_12
        End If

        ' The test is true when puerta12 is neither the string "0" nor numerically 0. And
        ' evaluates both sides, so the numeric comparison always runs.
        If puerta12 <> "0" And puerta12 <> 0 Then
            ' An empty or Nothing resultado takes the Else branch; for example, door "3" with an
            ' unmatched state shows "Puerta Nº 3 resultado: ACCESO DENEGADO".
            If resultado <> "" Then
                ' For a granted door 4 this reads "Puerta Nº 4 resultado: Apertura Concedida, U".
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta12 & " resultado: " & resultado
            Else
                ' Used only when a door is set but no result text was built.
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta12 & " resultado: ACCESO DENEGADO"
            End If
        Else
            ' With no door, the label shows the bare result, for example the punch text "08:00
            ' Entrada: U" from state "0,2,1".
            ult_Acceso.datos_e.Text = resultado ' tb acceso denegado
        End If

        ' Called after the ult_Acceso labels are filled and before the *_mostrar fields are
        ' assigned below, so any *_mostrar values it reads still belong to the previous event.
        reubicacion_De_Datos()


        ' The *_mostrar fields hold the values for this event from here on, until the next call
        ' replaces them.
        usu_mostrar = nom_usu_term12
        If puerta12 <> "0" And puerta12 <> 0 Then
            ' tipo12 is changed here so that tipo_mostrar and the tt12 test below see "Acceso"; it
            ' is set back to "Fichaje" at the end of the method.
            tipo12 = "Acceso"
            If resultado <> "" Then
                ' Built the same way as datos_e above, so both show the same text.
                datos_mostrar = "Puerta Nº " & puerta12 & " resultado: " & resultado
            Else
                ' Same fallback text as datos_e when no result was built.
                datos_mostrar = "Puerta Nº " & puerta12 & " resultado: ACCESO DENEGADO"
            End If
        Else
            ' The bare result when no door is set; it is Nothing for an unmatched state.
            datos_mostrar = resultado ' tb acceso denegado
        End If
        ' Another Now reading, taken after the database work.
        fecha_mostrar = Now
        ' Terminal description, the same one shown in t_e.
        term_mostrar = desc12.Text
        ' Captured after the possible "Acceso" rewrite above.
        tipo_mostrar = tipo12
        ' Copies the photo field so the displayed image matches this event.
        imagen_mostrar = imagen_u_t_12

        ' Skips the display write when resultado is empty or Nothing, which happens only for
        ' states that matched nothing.
        If resultado <> "" Then

            ' Always writes to KBIOMAXctl12, whatever controller the door's relay used. Its return
            ' value replaces the relay result in resultado_antipass.
            resultado_antipass = KBIOMAXctl12.WriteDisplay2(resultado, 35, 2)

        End If

        ' When seg_fich12 is "1", the menu state and user id are left as they are, so a following
        ' call runs the same state again. The "0,2,2,2,si" state cannot keep them, because it sets
        ' seg_fich12 to "0".
        If seg_fich12 <> "1" Then
            ' Started only on the reset path.
            Timer18.Enabled = True
            ' Puts the menu back to its start state "0", which matches none of the states handled
            ' above.
            num_menu_term_12 = "0"

            ' The Then part is empty, so the user id is kept only when tt12.Text is "2" and this
            ' event was a door access; every other case falls to the Else.
            If tt12.Text = "2" And tipo12 = "Acceso" Then


            Else
                ' Replaces the user id with "----" so that later steps do not reuse this user's
                ' id.
                id_usu_term12 = "----"

            End If

        Else

        End If

        ' Resets the type for the next event, after tipo_mostrar and the tt12 test have used it.
        tipo12 = "Fichaje"
        ' Resets the door for the next event. It runs after the log, labels and notification text
        ' have used the resolved door, so moving it earlier would make them show door "0".
        puerta12 = "0"
        ' Final summary with flag "1". For a granted door 4 and user U it reads "Terminal 12 -
        ' Puerta Nº 4 resultado: Apertura Concedida, U - Apertura Concedida, U".
        insertar_notificacion("Terminal 12 - " & datos_mostrar & " - " & resultado, "1")

    End Sub

End Class
