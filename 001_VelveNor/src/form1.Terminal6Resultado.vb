' Handles the outcome of a terminal-6 event, picking the branch from the exact menu path string in
' num_menu_term_6. The incident and clock-in paths only build the message in the local valor. The
' door-opening path does more: it checks the chosen door's block flag, fills that door's
' ventcontrol panel, fires a relay on the control named by the door's settings, optionally updates
' anti-passback state, and writes a row to the accesos table. The denied path only logs and
' reports. After the Select, valor and the form-level fields puerta6, nom_usu_term6, imagen_u_t_6
' and tipo6 are copied to the ult_Acceso window, the *_mostrar fields, terminal 6's display and
' the notification list. Finally puerta6 and tipo6 are reset, so each event must set them again.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Net.Mail
Imports System.IO.Ports
Imports System.Management
Imports System.Media

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads all of its event data from form-level fields rather than from its argument. Every path
    ''' except the first Case falls through to the common tail after the Select. That tail reports
    ''' the result and resets puerta6 to "0" and tipo6 to "Fichaje", so callers see those two fields
    ''' cleared after any call that gets past the Select.
    ''' </summary>
    Private Sub ShowWelcome6(ByVal sUserName As String)
        ' Holds the message for this event. It stays Nothing when no Case assigns it. VB string
        ' comparison treats Nothing as equal to "", so the later `valor <> ""` tests are False for
        ' an unmatched menu path and the display write is skipped.
        Dim valor As String
        ' Receives the result of each ActivateRelay call and of WriteDisplay2, converted to Byte.
        ' Each call overwrites the previous value, and nothing in this method branches on it.
        Dim resultadoarv As Byte

        ' The match is an exact string comparison, so a path with extra characters, for example
        ' "0,1,2,si " with a trailing space, matches no Case. An unmatched path leaves valor empty
        ' and runs only the common tail, which still resets the door, type and menu fields.
        Select Case num_menu_term_6
            ' Leaves the method before the common tail. On this path the ult_Acceso window, the
            ' *_mostrar fields, terminal 6's display and the notification list are not touched,
            ' and puerta6, tipo6 and the menu path keep their current values.
            Case "0,0,2,1"
                Exit Sub
            ' Builds the incident message. For example, with incident number 7 the text reads: the
            ' state from estinciden_term6, then " Inci N7: ", then the user name. No row is
            ' written to accesos on this path.
            Case "0,0,2,1,1"
                valor = estinciden_term6 & " Inci N" & inci_term6 & ": " & nom_usu_term6

            ' Same layout as the previous Case except for the shorter label " N" in place of "
            ' Inci N". With incident number 7 the middle part is " N7: ".
            Case "0,0b,2,1,1"
                valor = estinciden_term6 & " N" & inci_term6 & ": " & nom_usu_term6
            ' Builds the clock-in message from the recorded time, the state in Estado6 and the
            ' user name. Like the incident paths, it only sets valor and leaves logging and
            ' display to the common tail.
            Case "0,2,1" 'menú de fichar

                valor = tiempo_fichaje_term6 & " " & Estado6 & ": " & nom_usu_term6

            ' Produces the same text as the "0,2,1" path, but also clears seg_fich6.
            Case "0,2,2,2,si" 'opción de fichar segun tipo por teclado

                valor = tiempo_fichaje_term6 & " " & Estado6 & ": " & nom_usu_term6
                ' Setting "0" here means the later `seg_fich6 <> "1"` test is True, so this path
                ' always resets the menu to "0", starts Timer12 and may clear id_usu_term6.
                seg_fich6 = "0"
            ' Door-opening path. Each door from 1 to 15 has its own block of the same shape. Every
            ' outcome here ends with a row in accosos being attempted and with the status bar and
            ' balloon updated.
            Case "0,1,2,si" 'opción de apertura
                ' The loop body makes the condition False, so it runs at most once. A door value
                ' of "0" becomes "6", and any other value passes through unchanged. From here on,
                ' the log row, the status text and the anti-passback lookup all see "6" rather
                ' than "0".
                While puerta6 = "0"
                    puerta6 = "6"
                End While
                ' The branch below is chosen from this copy. puerta6 itself is still used for the
                ' anti-passback lookup, the log row and the status text.
                Dim validar_puerta = puerta6
                ' Door 1. The door blocks differ only in the numbered controls they use: estinipN,
                ' ventcontrol.TimerN/usuN/imgN, ippN, rpN and segaperN (segaper without a number
                ' for door 1).
                If validar_puerta = "1" Then
                    ' A value of exactly "1" blocks the door. Any other text, including an empty
                    ' field, lets the opening proceed.
                    If estinip1.Text <> "1" Then
                        ' The door-1 panel is armed and labelled before the photo load and the
                        ' relay. These updates therefore happen even if a later step throws.
                        ventcontrol.Timer1.Enabled = True
                        ventcontrol.usu1.Text = nom_usu_term6


                        ' Loads the user's stored image into door 1's panel unless no_Foto is "1".
                        ' With no_Foto set to "1", img1 is neither loaded nor cleared, so it keeps
                        ' whatever image it showed last.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img1)
                            End If

                        Catch ex As Exception
                            ' Any failure while loading the picture only blanks this panel's
                            ' image. The grant, relay and logging still go ahead.
                            ventcontrol.img1.Image = Nothing
                        End Try
                        ' "Apertura Concedida, " is exactly 20 characters. The Mid(valor, 1, 20)
                        ' used for the log row therefore stores just this outcome, without the
                        ' user name.
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' ipp1 selects which KBIOMAXctl control drives the relay, rp1 gives the
                        ' relay number and segaper1 gives the time value. For example, ipp1 "3",
                        ' rp1 "2" and segaper "5" call KBIOMAXctl3.ActivateRelay(1, 50). Val of
                        ' empty text is 0, so an empty rp1 passes -1 and an empty segaper passes
                        ' 0.
                        If ipp1.Text = "1" Then
                            ' These Ifs are not chained with ElseIf, but they test the same text
                            ' against distinct values, so at most one fires. If ipp1 holds
                            ' anything outside "1" to "15", no relay is called, yet valor still
                            ' reports the grant and the row is still logged.
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        ' Anti-passback runs only on a granted opening and only when the
                        ' act_antipassback setting is exactly "1". Blocked, wrong-door and denied
                        ' events never change this state.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            ' The lookup is keyed on puerta6, which held the same value as
                            ' validar_puerta when this branch was chosen. For door 1 it therefore
                            ' reads es1. A door value outside "1" to "15" leaves valor_e_s_a as
                            ' Nothing.
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            ' Copies the door's entry/exit mark into the variable that the next
                            ' Select tests.
                            valorantipassback = valor_e_s_a
                            ' "S" stores "F" for the user and "E" stores "D". Any other mark,
                            ' including empty or lower-case "s", makes no call, so the user's
                            ' stored state stays as it was.
                            Select Case valorantipassback
                                Case "S"
                                    ' Uses id_usu_term6, not the display name, so this call needs
                                    ' the id field to be set for the current user.
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select

                        End If

                    Else
                        ' "Puerta Bloqueada,   " is padded to 20 characters, so the log row stores
                        ' only the outcome. A blocked door gets no panel update, no relay and no
                        ' anti-passback change, but a row is still written.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "2" Then
                    ' Door 2 follows the same rules as door 1: only estinip2 = "1" blocks it, and
                    ' any other value lets it open.
                    If estinip2.Text <> "1" Then
                        ' Arms door 2's panel timer and shows the name on usu2 before the photo
                        ' load and the relay, so the panel changes even if later steps fail.
                        ventcontrol.Timer2.Enabled = True
                        ventcontrol.usu2.Text = nom_usu_term6


                        ' The picture goes into img2. With no_Foto set to "1", img2 keeps its
                        ' previous image because only an exception clears it.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img2)
                            End If
                        Catch ex As Exception
                            ' A failed picture load blanks img2 only. The opening continues.
                            ventcontrol.img2.Image = Nothing
                        End Try
                        ' Same 20-character prefix as door 1, which keeps the Resultado column
                        ' free of the user name.
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 2 reads ipp2, rp2 and segaper2. For example, ipp2 "1", rp2 "4" and
                        ' segaper2 "3" call KBIOMAXctl1.ActivateRelay(3, 30). Any control can
                        ' serve any door, because the mapping comes only from the ipp field.
                        If ipp2.Text = "1" Then
                            ' The relay call sits outside any Try. An exception from it leaves
                            ' ShowWelcome6 before the accesos row is written and before the common
                            ' tail runs.
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        ' For door 2 the lookup below reads es2, because puerta6 still holds "2"
                        ' here.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' Only the two exact marks "S" and "E" change state. "S" maps to "F"
                            ' and "E" maps to "D", the same mapping every door uses.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If
                    Else
                        ' A blocked door 2 gives the same 20-character outcome text as door 1. The
                        ' row is written with puerta6 "2".
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "3" Then
                    ' Door 3: estinip3 = "1" blocks it, and any other value lets it open.
                    If estinip3.Text <> "1" Then
                        ' Door 3's panel timer and name label are set first. The next Try fills
                        ' img3.
                        ventcontrol.Timer3.Enabled = True
                        ventcontrol.usu3.Text = nom_usu_term6


                        ' Loads the image only when no_Foto is not "1". Otherwise img3 is left
                        ' untouched.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img3)
                            End If
                        Catch ex As Exception
                            ' Blanks img3 on any picture error, so a stale photo is not kept after
                            ' a failed load.
                            ventcontrol.img3.Image = Nothing
                        End Try

                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 3 uses ipp3, rp3 and segaper3. For example, ipp3 "15", rp3 "1" and
                        ' segaper3 "10" call KBIOMAXctl15.ActivateRelay(0, 100). A segaper3 such
                        ' as "2.5" gives 25, because Val reads the decimal point.
                        If ipp3.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        ' The anti-passback step for door 3 reads es3. The setting test uses exact
                        ' text, so a setting of " 1" or "true" disables it.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' An unmatched or empty mark makes no call, so a door whose es field
                            ' is blank never changes anti-passback state even with the feature on.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If

                    Else
                        ' Door 3 blocked: there is no relay and no panel change, and the row is
                        ' logged with this 20-character outcome.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "4" Then
                    ' Door 4: only estinip4 = "1" blocks it.
                    If estinip4.Text <> "1" Then
                        ' Arms ventcontrol.Timer4 and shows the user on usu4 before anything that
                        ' can fail.
                        ventcontrol.Timer4.Enabled = True
                        ventcontrol.usu4.Text = nom_usu_term6


                        ' Image for door 4 goes to img4 unless photos are switched off with
                        ' no_Foto = "1".
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img4)
                            End If
                        Catch ex As Exception
                            ' Clears img4 on a picture error. The grant path continues.
                            ventcontrol.img4.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 4 uses ipp4, rp4 and segaper4. For example, ipp4 "4", rp4 "3" and
                        ' segaper4 "1" call KBIOMAXctl4.ActivateRelay(2, 10). A non-numeric
                        ' segaper4 such as "x" yields 0 through Val.
                        If ipp4.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        ' Anti-passback for door 4 reads es4, because puerta6 holds "4".
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' "S" stores "F" and "E" stores "D" for id_usu_term6. Other marks
                            ' leave the user's state unchanged.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If

                    Else
                        ' A blocked door 4 produces the padded outcome. Logging and status still
                        ' follow after the door branches.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "5" Then
                    ' Door 5: estinip5 = "1" blocks it, and any other value opens.
                    If estinip5.Text <> "1" Then
                        ' Door 5's panel timer and label are set before the photo and relay steps.
                        ventcontrol.Timer5.Enabled = True
                        ventcontrol.usu5.Text = nom_usu_term6

                        ' Fills img5 from imagen_u_t_6 unless no_Foto is "1".
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img5)
                            End If
                        Catch ex As Exception
                            ' Any image error only blanks img5.
                            ventcontrol.img5.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 5 reads ipp5, rp5 and segaper5. For example, ipp5 "12", rp5 "3" and
                        ' segaper5 "4" call KBIOMAXctl12.ActivateRelay(2, 40). An ipp5 of "0"
                        ' matches none of these tests, so no relay fires.
                        If ipp5.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        ' Door 5's anti-passback lookup reads es5, using the same exact-text
                        ' setting test as the other doors.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' Only exact "S" or "E" changes state. The mapping is identical for
                            ' every door.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If
                    Else
                        ' A blocked door 5 gives the same 20-character outcome text as the other
                        ' blocked doors.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "6" Then
                    ' Door 6 is also the door used when puerta6 arrived as "0", because the loop
                    ' above changed it to "6". Only estinip6 = "1" blocks it.
                    If estinip6.Text <> "1" Then
                        ' Arms Timer6 and shows the name on usu6 before the photo and relay steps.
                        ventcontrol.Timer6.Enabled = True
                        ventcontrol.usu6.Text = nom_usu_term6


                        ' The image goes to img6 unless no_Foto is "1", in which case img6 keeps
                        ' its last image.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img6)
                            End If
                        Catch ex As Exception
                            ' On a picture error only img6 is cleared.
                            ventcontrol.img6.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 6 uses ipp6, rp6 and segaper6. For example, ipp6 "6", rp6 "1" and
                        ' segaper6 "6" call KBIOMAXctl6.ActivateRelay(0, 60). KBIOMAXctl6 is also
                        ' the control the display write below always uses.
                        If ipp6.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        ' For door 6, including an event whose door came in as "0", the lookup
                        ' reads es6.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' "S" maps to "F" and "E" maps to "D". Anything else leaves the stored
                            ' state unchanged.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If
                    Else
                        ' A blocked door 6 logs with puerta6 "6", even when the event started with
                        ' door "0".
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "7" Then
                    ' Door 7: estinip7 = "1" blocks it.
                    If estinip7.Text <> "1" Then
                        ' Timer7 and usu7 are updated before the picture load, so the panel reacts
                        ' even if the picture fails.
                        ventcontrol.Timer7.Enabled = True
                        ventcontrol.usu7.Text = nom_usu_term6


                        ' Fills img7 unless photos are off.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img7)
                            End If
                        Catch ex As Exception
                            ' Blanks img7 on any image failure.
                            ventcontrol.img7.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 7 reads ipp7, rp7 and segaper7. For example, ipp7 "2", rp7 "2" and
                        ' segaper7 "8" call KBIOMAXctl2.ActivateRelay(1, 80). An empty ipp7 fires
                        ' nothing, yet the grant is still reported and logged.
                        If ipp7.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        ' Door 7's anti-passback lookup reads es7.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' Only "S" and "E" trigger a state change for the user id.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If
                    Else
                        ' A blocked door 7 produces the padded 20-character outcome that goes to
                        ' the log.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "8" Then
                    ' Door 8: estinip8 = "1" blocks it.
                    If estinip8.Text <> "1" Then
                        ' Arms Timer8 and labels usu8 with the user's name first.
                        ventcontrol.Timer8.Enabled = True
                        ventcontrol.usu8.Text = nom_usu_term6


                        ' Fills img8 when no_Foto is not "1".
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img8)
                            End If
                        Catch ex As Exception
                            ' Any image error just clears img8.
                            ventcontrol.img8.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 8 uses ipp8, rp8 and segaper8. For example, ipp8 "10", rp8 "5" and
                        ' segaper8 "3" call KBIOMAXctl10.ActivateRelay(4, 30).
                        If ipp8.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        ' For door 8 the lookup reads es8. The feature stays off unless the
                        ' setting is exactly "1".
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' "S" stores "F" and "E" stores "D". Other values make no call.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If
                    Else
                        ' A blocked door 8 gets the padded outcome, with no relay or panel change.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "9" Then
                    ' Door 9: estinip9 = "1" blocks it.
                    If estinip9.Text <> "1" Then
                        ' Timer9 and usu9 are set before the picture and relay steps.
                        ventcontrol.Timer9.Enabled = True
                        ventcontrol.usu9.Text = nom_usu_term6

                        ' Fills img9 unless no_Foto is "1".
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img9)
                            End If
                        Catch ex As Exception
                            ' An image failure blanks img9 only.
                            ventcontrol.img9.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 9 reads ipp9, rp9 and segaper9. For example, ipp9 "9", rp9 "1" and
                        ' segaper9 "2" call KBIOMAXctl9.ActivateRelay(0, 20).
                        If ipp9.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        ' Door 9's anti-passback lookup reads es9.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' An exact "S" or "E" is required. The mapping matches the other
                            ' doors.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If

                    Else
                        ' A blocked door 9 still produces a log row, using the padded outcome.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "10" Then
                    ' Door 10: estinip10 = "1" blocks it. This is the first door whose number has
                    ' two characters, which the exact string tests handle like any other value.
                    If estinip10.Text <> "1" Then
                        ' Arms Timer10 and shows the name on usu10 first.
                        ventcontrol.Timer10.Enabled = True
                        ventcontrol.usu10.Text = nom_usu_term6

                        ' Fills img10 unless photos are disabled.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img10)
                            End If
                        Catch ex As Exception
                            ' Clears img10 on any image error.
                            ventcontrol.img10.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 10 uses ipp10, rp10 and segaper10. For example, ipp10 "11", rp10
                        ' "2" and segaper10 "5" call KBIOMAXctl11.ActivateRelay(1, 50).
                        If ipp10.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        ' For door 10 the lookup reads es10.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' "S" stores "F" and "E" stores "D" for id_usu_term6.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If

                    Else
                        ' A blocked door 10 gets the same padded outcome text.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "11" Then
                    ' Door 11: estinip11 = "1" blocks it.
                    If estinip11.Text <> "1" Then
                        ' Timer11 and usu11 are updated before the steps that can fail.
                        ventcontrol.Timer11.Enabled = True
                        ventcontrol.usu11.Text = nom_usu_term6

                        ' Fills img11 unless no_Foto is "1".
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img11)
                            End If
                        Catch ex As Exception
                            ' On an image error only img11 is blanked.
                            ventcontrol.img11.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 11 reads ipp11, rp11 and segaper11. For example, ipp11 "5", rp11
                        ' "4" and segaper11 "7" call KBIOMAXctl5.ActivateRelay(3, 70).
                        If ipp11.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        ' Door 11's anti-passback lookup reads es11.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' Only exact "S" or "E" triggers a call.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If
                    Else
                        ' A blocked door 11 logs with the padded outcome.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "12" Then
                    ' Door 12: estinip12 = "1" blocks it.
                    If estinip12.Text <> "1" Then
                        ' Timer12 on ventcontrol is this door's panel timer. It is separate from
                        ' the form's own Timer12 started in the common tail.
                        ventcontrol.Timer12.Enabled = True
                        ventcontrol.usu12.Text = nom_usu_term6

                        ' Fills img12 when photos are enabled.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img12)
                            End If
                        Catch ex As Exception
                            ' Any image failure clears img12.
                            ventcontrol.img12.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 12 uses ipp12, rp12 and segaper12. For example, ipp12 "7", rp12 "1"
                        ' and segaper12 "3" call KBIOMAXctl7.ActivateRelay(0, 30).
                        If ipp12.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        ' For door 12 the lookup reads es12.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' "S" maps to "F" and "E" maps to "D". Any other mark is ignored.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If
                    Else
                        ' A blocked door 12 produces the padded outcome.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "13" Then
                    ' Door 13: estinip13 = "1" blocks it.
                    If estinip13.Text <> "1" Then
                        ' Arms Timer13 and labels usu13 before the photo and relay steps.
                        ventcontrol.Timer13.Enabled = True
                        ventcontrol.usu13.Text = nom_usu_term6

                        ' Fills img13 unless no_Foto is "1".
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img13)
                            End If
                        Catch ex As Exception
                            ' An image error blanks img13 only.
                            ventcontrol.img13.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 13 reads ipp13, rp13 and segaper13. For example, ipp13 "13", rp13
                        ' "3" and segaper13 "1" call KBIOMAXctl13.ActivateRelay(2, 10).
                        If ipp13.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        ' Door 13's anti-passback lookup reads es13.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' An exact "S" or "E" is required for any state change.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If

                    Else
                        ' A blocked door 13 still gets a log row with the padded outcome.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "14" Then
                    ' Door 14: estinip14 = "1" blocks it.
                    If estinip14.Text <> "1" Then
                        ' Timer14 and usu14 are set first.
                        ventcontrol.Timer14.Enabled = True
                        ventcontrol.usu14.Text = nom_usu_term6
                        ' Fills img14 unless photos are off.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img14)
                            End If
                        Catch ex As Exception
                            ' Any image failure clears img14.
                            ventcontrol.img14.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 14 uses ipp14, rp14 and segaper14. For example, ipp14 "8", rp14 "2"
                        ' and segaper14 "9" call KBIOMAXctl8.ActivateRelay(1, 90).
                        If ipp14.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        ' For door 14 the lookup reads es14.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' "S" stores "F" and "E" stores "D". Other values leave the user's
                            ' state as it is.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If

                    Else
                        ' A blocked door 14 produces the padded outcome.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                ElseIf validar_puerta = "15" Then
                    ' Door 15 is the highest door handled. Only estinip15 = "1" blocks it.
                    If estinip15.Text <> "1" Then
                        ' Arms Timer15 and shows the user on usu15 before the steps that can fail.
                        ventcontrol.Timer15.Enabled = True
                        ventcontrol.usu15.Text = nom_usu_term6

                        ' Fills img15 unless no_Foto is "1".
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_6, "imagen", ventcontrol.img15)
                            End If
                        Catch ex As Exception
                            ' Clears img15 on an image error.
                            ventcontrol.img15.Image = Nothing
                        End Try
                        valor = "Apertura Concedida, " & nom_usu_term6
                        ' Door 15 reads ipp15, rp15 and segaper15. For example, ipp15 "14", rp15
                        ' "4" and segaper15 "2" call KBIOMAXctl14.ActivateRelay(3, 20).
                        If ipp15.Text = "1" Then
                            resultadoarv = KBIOMAXctl1.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "2" Then
                            resultadoarv = KBIOMAXctl2.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "3" Then
                            resultadoarv = KBIOMAXctl3.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "4" Then
                            resultadoarv = KBIOMAXctl4.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "5" Then
                            resultadoarv = KBIOMAXctl5.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "6" Then
                            resultadoarv = KBIOMAXctl6.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "7" Then
                            resultadoarv = KBIOMAXctl7.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "8" Then
                            resultadoarv = KBIOMAXctl8.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "9" Then
                            resultadoarv = KBIOMAXctl9.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "10" Then
                            resultadoarv = KBIOMAXctl10.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "11" Then
                            resultadoarv = KBIOMAXctl11.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "12" Then
                            resultadoarv = KBIOMAXctl12.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "13" Then
                            resultadoarv = KBIOMAXctl13.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "14" Then
                            resultadoarv = KBIOMAXctl14.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "15" Then
                            resultadoarv = KBIOMAXctl15.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        ' Door 15's anti-passback lookup reads es15.
                        If My.Settings.act_antipassback = "1" Then
                            Dim valorantipassback As String
                            Dim valor_e_s_a As String
                            Select Case puerta6
                                Case "1"
                                    valor_e_s_a = es1.Text
                                Case "2"
                                    valor_e_s_a = es2.Text
                                Case "3"
                                    valor_e_s_a = es3.Text
                                Case "4"
                                    valor_e_s_a = es4.Text
                                Case "5"
                                    valor_e_s_a = es5.Text
                                Case "6"
                                    valor_e_s_a = es6.Text
                                Case "7"
                                    valor_e_s_a = es7.Text
                                Case "8"
                                    valor_e_s_a = es8.Text
                                Case "9"
                                    valor_e_s_a = es9.Text
                                Case "10"
                                    valor_e_s_a = es10.Text
                                Case "11"
                                    valor_e_s_a = es11.Text
                                Case "12"
                                    valor_e_s_a = es12.Text
                                Case "13"
                                    valor_e_s_a = es13.Text
                                Case "14"
                                    valor_e_s_a = es14.Text
                                Case "15"
                                    valor_e_s_a = es15.Text
                            End Select
                            valorantipassback = valor_e_s_a
                            ' Only exact "S" or "E" changes the stored state for id_usu_term6.
                            Select Case valorantipassback
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term6, "D")
                            End Select
                        End If

                    Else
                        ' A blocked door 15 logs with the padded outcome.
                        valor = "Puerta Bloqueada,   " & nom_usu_term6
                    End If
                Else
                    ' Reached for any door value other than "1" to "15", for example "16" or an
                    ' empty string. "Puerta Erronea,     " is padded to 20 characters, so only the
                    ' outcome is logged. No panel, relay or anti-passback step runs.
                    valor = "Puerta Erronea,     " & nom_usu_term6
                End If
                ' The clock is read once, so the stored fecha and hora come from the same instant
                ' even across midnight.
                Dim date2 As Date = Now
                Dim fecha As String
                ' In a .NET date format, "/" is replaced by the current culture's date separator.
                ' The stored text therefore depends on the machine's regional settings, not only
                ' on the pattern.
                fecha = Format(date2.Date, "yyyy/MM/dd")

                ' Every outcome of the opening path (granted, blocked or wrong door) reaches this
                ' insert.
                Try
                    Dim estadoacc As String
                    ' Mid takes the first 20 characters. Each outcome prefix above is exactly 20
                    ' characters, so Resultado receives, for example, "Puerta Bloqueada,   "
                    ' without the name.
                    estadoacc = Mid(valor, 1, 20)

                    ' Closing first means Open starts from a closed connection. ADO.NET throws
                    ' InvalidOperationException when Open is called on one that is already open.
                    If Not dbCon Is Nothing Then dbCon.Close()
                    dbCon.Open()
                    Dim oCmd As MySqlCommand = New MySqlCommand()
                    ' Values are bound as parameters, so quotes or other characters in a user name
                    ' reach the table as data, not as SQL text.
                    oCmd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    ' Appending "" turns a Nothing field into an empty string, so the parameter
                    ' gets "" instead of a null reference.
                    oCmd.Parameters.AddWithValue("@codusuario", id_usu_term6 & "")
                    oCmd.Parameters.AddWithValue("@usuario", nom_usu_term6 & "")
                    oCmd.Parameters.AddWithValue("@fecha", fecha & "")
                    ' TimeSpan.ToString gives hh:mm:ss, followed by seven fractional digits
                    ' whenever the fraction is not zero, for example 09:05:07.1234567. It comes
                    ' from date2, the same reading as the date.
                    oCmd.Parameters.AddWithValue("@hora", date2.TimeOfDay.ToString())
                    ' puerta6 holds the value after the "0" to "6" substitution, so an event that
                    ' arrived with door "0" is logged as door 6.
                    oCmd.Parameters.AddWithValue("@puerta", puerta6 & "")
                    oCmd.Parameters.AddWithValue("@resultado", estadoacc & "")
                    oCmd.CommandType = CommandType.Text
                    oCmd.Connection = dbCon
                    ' Runs the insert. Any failure from opening or executing drops to the Catch
                    ' below, and the method carries on to the status update.
                    oCmd.ExecuteNonQuery()

                Catch ex As Exception
                    ' The full exception text is recorded through insertar_notificacion with the
                    ' flag "0". The final summary at the end of the method uses "1".
                    insertar_notificacion("Error " & ex.ToString, "0")
                Finally
                    ' Closes the connection whether or not the insert succeeded.
                    If Not dbCon Is Nothing Then dbCon.Close()
                End Try

                ' Now is read again here, so the time shown can differ slightly from the hora
                ' stored in the row.
                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta6 & " por " & nom_usu_term6 & " a las " & Now & ", resultado: " & valor
                ' The balloon title and text are set on every event, even when the balloon is not
                ' shown. A later manual display therefore shows the latest event.
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta6 & " por " & nom_usu_term6 & " a las " & Now & ", resultado: " & valor
                ' The balloon appears only when the no_globos setting is anything other than
                ' exactly "1".
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(10)
                End If
            ' Denied path. There is no door substitution here, so an event with door "0" is logged
            ' as "0". No ventcontrol panel, relay or anti-passback step runs.
            Case "0,1,2,no"
                ' "ACCESO DENEGADO,    " is padded to 20 characters, so the log stores only this
                ' outcome.
                valor = "ACCESO DENEGADO,    " & nom_usu_term6
                ' date and hora again come from one reading of the clock.
                Dim date2 As Date = Now
                Dim fecha As String
                fecha = Format(date2.Date, "yyyy/MM/dd")
                ' As on the granted path, a database failure only becomes a notification.
                If Not dbCon Is Nothing Then dbCon.Close()
                ' Unlike the opening path, the close before this Try sits outside it. Only Open
                ' and the insert are covered by the Catch.
                Try
                    ' Open runs on a connection that was just closed, which keeps Open from
                    ' throwing for an already open connection.
                    dbCon.Open()
                    Dim estadoacc As String
                    ' The first 20 characters of valor, the padded denial text, become Resultado.
                    estadoacc = Mid(valor, 1, 20)
                    Dim oCmd As MySqlCommand = New MySqlCommand()
                    oCmd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    oCmd.Parameters.AddWithValue("@codusuario", id_usu_term6 & "")
                    oCmd.Parameters.AddWithValue("@usuario", nom_usu_term6 & "")
                    oCmd.Parameters.AddWithValue("@fecha", fecha & "")
                    oCmd.Parameters.AddWithValue("@hora", date2.TimeOfDay.ToString())
                    oCmd.Parameters.AddWithValue("@puerta", puerta6 & "")
                    oCmd.Parameters.AddWithValue("@resultado", estadoacc & "")
                    oCmd.CommandType = CommandType.Text
                    oCmd.Connection = dbCon
                    ' A failure here only produces a notification. The status and window updates
                    ' below still run.
                    oCmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' Uses the same error flag "0" as the opening path.
                    insertar_notificacion("Error " & ex.ToString, "0")
                End Try
                ' Runs after the Try whether the insert succeeded or failed.
                dbCon.Close()

                ' As on the opening path, the status bar shows door, name, the current time and
                ' the full valor.
                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta6 & " por " & nom_usu_term6 & " a las " & Now & ", resultado: " & valor
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta6 & " por " & nom_usu_term6 & " a las " & Now & ", resultado: " & valor
                ' Shown only when no_globos is not exactly "1".
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(10)
                End If
        End Select

        ' Reset to 10 on every call that gets past the Select, which means every call except the
        ' early exit for "0,0,2,1".
        tTOutFinMis = 10
        ' An empty or Nothing name takes the Else branch. Both compare equal to "" in VB.
        If nom_usu_term6 <> "" Then

            ' The last-access window and the form's own usu_e both show the name.
            ult_Acceso.usu_e.Text = nom_usu_term6

            ' The Date is converted to text using the current culture's format.
            ult_Acceso.fecha_E.Text = Now

            usu_e.Text = nom_usu_term6
            ' desc6's text labels the event with terminal 6's description.
            ult_Acceso.t_e.Text = desc6.Text
            ' Any non-zero door marks the event as "Acceso". Otherwise the current tipo6 is shown.
            ' VB's And evaluates both comparisons, so both must hold.
            ult_Acceso.tipo_e.Text = If(puerta6 <> "0" And puerta6 <> 0, "Acceso", tipo6)
            ' As for the ventcontrol panels, a photo error only clears foto_e.
            Try
                ' Same photo rule as the door panels: no_Foto = "1" leaves foto_e showing its
                ' previous image.
                If My.Settings.no_Foto <> "1" Then
                    Bytes_imagen(imagen_u_t_6, "imagen", ult_Acceso.foto_e)
                End If

            Catch ex As Exception
                ' Only the photo is blanked on error. The rest of the last-access update
                ' continues.
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else
            ' With no name, the access code is shown instead. The photo, date and type fields keep
            ' their previous values in this branch.
            ult_Acceso.usu_e.Text = cod_acc_term_6
            usu_e.Text = cod_acc_term_6
        End If

        ' The door is tested again here. For a door of "0" the plain valor is shown.
        If puerta6 <> "0" And puerta6 <> 0 Then
            ' An empty valor with a door set occurs, for example, when an unmatched menu path
            ' leaves valor Nothing while puerta6 is "3". The text then reads "Puerta Nº 3
            ' resultado: ACCESO DENEGADO".
            If valor <> "" Then
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta6 & " resultado: " & valor
            Else
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta6 & " resultado: " & "ACCESO DENEGADO"
            End If
        Else
            ' With no door, valor is shown as is. It can be empty, for example after an unmatched
            ' menu path.
            ult_Acceso.datos_e.Text = valor
        End If
        ' Called after every ult_Acceso field above has been filled, so it sees this event's
        ' values.
        reubicacion_De_Datos()

        ' These *_mostrar fields mirror what was just written to ult_Acceso, built by the same
        ' rules.
        usu_mostrar = nom_usu_term6
        If puerta6 <> "0" And puerta6 <> 0 Then
            ' tipo6 becomes "Acceso" before it is copied to tipo_mostrar and before the id check
            ' below. Any non-zero door therefore reaches both as "Acceso".
            tipo6 = "Acceso"
            If valor <> "" Then
                datos_mostrar = "Puerta Nº " & puerta6 & " resultado: " & valor
            Else
                datos_mostrar = "Puerta Nº " & puerta6 & " resultado: " & "ACCESO DENEGADO"
            End If
        Else
            ' A door of zero copies valor unchanged, matching datos_e above.
            datos_mostrar = valor
        End If
        ' Read separately from the date stored in the log row, so it can differ slightly.
        fecha_mostrar = Now
        term_mostrar = desc6.Text
        tipo_mostrar = tipo6
        ' Passes on the same image data used for the panels and foto_e.
        imagen_mostrar = imagen_u_t_6

        ' Skipped when valor is empty or Nothing, so unmatched menu paths send nothing to the
        ' terminal.
        If valor <> "" Then
            ' Always writes through KBIOMAXctl6, whatever door was opened. The relay, by contrast,
            ' used the control named in that door's ipp field.
            resultadoarv = KBIOMAXctl6.WriteDisplay2(valor, 35, 2)
        End If

        ' seg_fich6 = "1" keeps the current menu path and user id for the next event. The door and
        ' type are still reset below.
        If seg_fich6 <> "1" Then
            ' Returning the menu path to "0" makes the next event start from the top menu.
            num_menu_term_6 = "0"
            ' Started on every call that resets the menu.
            Timer12.Enabled = True

            ' The id is kept only when tt6 reads exactly "2" and the event is an access. After the
            ' assignment above, tipo6 is "Acceso" for any non-zero door.
            If (tt6.Text = "2") And (tipo6 = "Acceso") Then
            Else
                ' Every other case replaces the id with "----", so a later event cannot reuse this
                ' user's id.
                id_usu_term6 = "----"
            End If

        Else


        End If
        ' Runs on every call that passes the Select, even when seg_fich6 is "1". The next event
        ' therefore starts with no door and with type "Fichaje".
        puerta6 = "0"
        tipo6 = "Fichaje"

        ' For a door of zero, datos_mostrar equals valor, so the same text appears twice, for
        ' example "Terminal 6 - X - X". The flag "1" differs from the "0" used for error
        ' notifications.
        insertar_notificacion("Terminal 6 - " & datos_mostrar & " - " & valor, "1")

    End Sub

End Class
