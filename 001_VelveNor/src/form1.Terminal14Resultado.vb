' Turns terminal 14's current menu state into a result message and, when a user is granted a door,
' drives that door's hardware and records the event. ShowWelcome14 reads shared form fields that
' other code must set first, such as num_menu_term_14, puerta14, nom_usu_term14, id_usu_term14,
' tipo14 and seg_fich14. It picks one branch by exact text match on the menu state. The
' door-opening branch picks a door from 1 to 15 and checks that door's block flag. It fires a
' relay on the KBIOMAXctl control named by the door's ipp box, may switch the user's antipassback
' state, then inserts one row into accesos and updates the status bar and tray balloon. Every
' branch except the first early exit then fills the last-access panel, the *_mostrar fields and
' terminal 14's display, and resets puerta14 to "0" and tipo14 to "Fichaje" for the next event.
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports Interop.DxVBLib
Imports System.Management

Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' Callers must load the shared terminal-14 fields (menu state, user name and id, door, photo
    ''' bytes) before calling, because every value here is read from them. num_menu_term_14 is
    ''' compared as exact text, so "0,2,1" and "0,0,2,1" are different states, and a state with
    ''' extra spaces or another separator falls through to the empty Else.
    ''' </summary>
    Private Sub ShowWelcome14(ByVal sUserName As String)
        ' Branches that do not assign mensaje0 leave it Nothing. VB string comparison treats
        ' Nothing as equal to "", so later mensaje0 <> "" tests are False in that case: nothing is
        ' written to the terminal display, and a set door is reported as ACCESO DENEGADO.
        Dim mensaje0 As String
        ' Returns at once, before the shared cleanup at the end. puerta14, tipo14,
        ' num_menu_term_14, id_usu_term14 and seg_fich14 keep their values, and no display,
        ' database or panel update happens for this state.
        If num_menu_term_14 = "0,0,2,1" Then
            Exit Sub
        ElseIf num_menu_term_14 = "0,0,2,1,1" Then
            mensaje0 = estinciden_term14 & " Inci N" & inci_term14 & ": " & nom_usu_term14
        ElseIf num_menu_term_14 = "0,0b,2,1,1" Then
            mensaje0 = estinciden_term14 & " N" & inci_term14 & ": " & nom_usu_term14
        ElseIf num_menu_term_14 = "0,2,1" Then
            mensaje0 = tiempo_fichaje_term14 & " " & Estado14 & ": " & nom_usu_term14
        ElseIf num_menu_term_14 = "0,2,2,2,si" Then
            mensaje0 = tiempo_fichaje_term14 & " " & Estado14 & ": " & nom_usu_term14
            ' Any seg_fich14 value other than "1" sends the cleanup at the end down the reset path
            ' (Timer20 on, menu back to "0"), so this state always ends with that reset.
            seg_fich14 = "0"

        ElseIf num_menu_term_14 = "0,1,2,si" Then
            ' Local copy of the door number, so the Select below works on one value read from the
            ' shared puerta14 field.
            Dim puerta_vez_term14 As String
            ' "0" means no door was chosen. The loop writes "14" into puerta14 and reads again, so
            ' the second pass sees "14" and exits. Any other value, including "" or "16", leaves
            ' on the first pass unchanged. Example: puerta14 "0" makes the first pass set "14" and
            ' the second pass copy "14" and stop.
            Do
                puerta_vez_term14 = puerta14
                If puerta_vez_term14 = "0" Then
                    puerta14 = "14"
                End If
            Loop Until puerta_vez_term14 <> "0"
            ' Cases "1" to "15" repeat the same steps with the door's own controls. estinipN
            ' blocks the door, and ventcontrol TimerN, usuN and imgN show the user. ippN picks the
            ' controller, and rpN with segaperN feeds the relay; door 1 uses plain segaper. Any
            ' other text reaches Case Else and touches no relay.
            Select Case puerta_vez_term14
                Case "1"
                    ' Door 1 opens when estinip1 holds anything but exactly "1". "1" gives "Puerta
                    ' Bloqueada", while an empty box or "0" lets the door open.
                    If estinip1.Text <> "1" Then
                        ' Starts door 1's timer on the ventcontrol form and puts the user's name
                        ' in door 1's slot there, before any relay is driven.
                        ventcontrol.Timer1.Enabled = True
                        ventcontrol.usu1.Text = nom_usu_term14
                        ' Photo decoding from imagen_u_t_14 may throw. The Catch clears img1, so a
                        ' failed photo does not stop the relay step below. With no_Foto at "1"
                        ' nothing is loaded and img1 keeps its previous picture.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img1)
                            End If
                        Catch ex As Exception
                            ventcontrol.img1.Image = Nothing
                        End Try


                        ' Set before the relay calls and independent of their return value, so the
                        ' text is "Apertura Concedida" even when ipp1 holds something other than
                        ' "1" to "15" and no controller is called.
                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' ipp1 names which of the fifteen KBIOMAXctl controls carries door 1. The
                        ' Ifs are separate tests, but ipp1.Text holds one value, so at most one
                        ' runs. ActivateRelay gets rp1 minus one and segaper times ten. With rp1
                        ' "2" and segaper "3" the call is ActivateRelay(1, 30), and since Val("")
                        ' is 0, empty boxes give (-1, 0).
                        If ipp1.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        ' With the act_antipassback setting at "1", the user's antipassback state
                        ' is switched after a granted opening. The door's esN box picks the new
                        ' state: "S" passes "F" and "E" passes "D" to
                        ' CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK, keyed by id_usu_term14.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            ' Reads puerta14 rather than the local copy. The loop above already
                            ' turned "0" into "14", so inside any door Case both hold the same
                            ' number and this picks the same door's es box.
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            ' Only "S" and "E" cause a call. A blank or other es text leaves the
                            ' user's antipassback state untouched even though the door opened.
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door: no relay, no ventcontrol update and no antipassback
                        ' change. A row is still written to accesos, and its Resultado is the
                        ' 20-character prefix "Puerta Bloqueada,   ".
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 2 repeats door 1 step for step with its own controls: estinip2, ventcontrol
                ' Timer2, usu2 and img2, ipp2, rp2 and segaper2.
                Case "2"
                    ' Only the exact text "1" in estinip2 blocks door 2; any other content,
                    ' including empty, lets it open.
                    If estinip2.Text <> "1" Then
                        ventcontrol.Timer2.Enabled = True
                        ventcontrol.usu2.Text = nom_usu_term14
                        ' The Catch clears img2 when the photo cannot be loaded, so the opening
                        ' goes ahead without a picture.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img2)
                            End If
                        Catch ex As Exception
                            ventcontrol.img2.Image = Nothing
                        End Try


                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Example for door 2: ipp2 "5", rp2 "1" and segaper2 "4" run only the
                        ' KBIOMAXctl5 test, as ActivateRelay(0, 40).
                        If ipp2.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        ' Reads the es box chosen by puerta14, which inside this Case is "2", so
                        ' es2 decides between "F" and "D".
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' A blocked door 2 is still logged to accesos with the blocked prefix and
                        ' shown on the terminal display.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 3 uses estinip3, ventcontrol Timer3, usu3 and img3, ipp3, rp3 and segaper3
                ' in the same order as door 1.
                Case "3"
                    ' estinip3 set to "1" sends door 3 to the blocked message; every other value
                    ' opens it.
                    If estinip3.Text <> "1" Then
                        ventcontrol.Timer3.Enabled = True
                        ventcontrol.usu3.Text = nom_usu_term14
                        ' A photo failure only blanks img3; the message and relay steps after the
                        ' Try still run.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img3)
                            End If
                        Catch ex As Exception
                            ventcontrol.img3.Image = Nothing
                        End Try

                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Example: ipp3 "15", rp3 "3" and segaper3 "1" give
                        ' KBIOMAXctl15.ActivateRelay(2, 10). The controller number is independent
                        ' of the door number.
                        If ipp3.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        ' With the act_antipassback setting off (anything but "1"), door 3 opens
                        ' without touching the user's antipassback state.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 3 produces "Puerta Bloqueada,   " plus the name, and only
                        ' the 20-character prefix is stored.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 4 uses estinip4, ventcontrol Timer4, usu4 and img4, ipp4, rp4 and segaper4.
                Case "4"
                    ' estinip4 "1" blocks door 4; the check runs before anything on ventcontrol
                    ' changes.
                    If estinip4.Text <> "1" Then
                        ventcontrol.Timer4.Enabled = True
                        ventcontrol.usu4.Text = nom_usu_term14
                        ' Loading goes into ventcontrol.img4 and falls back to no image on any
                        ' exception.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img4)
                            End If
                        Catch ex As Exception
                            ventcontrol.img4.Image = Nothing
                        End Try


                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Val accepts decimals: ipp4 "4", rp4 "2" and segaper4 "0.5" give
                        ' KBIOMAXctl4.ActivateRelay(1, 5), since 0.5 times 10 is 5.
                        If ipp4.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        ' Door 4's direction comes from es4, because puerta14 is "4" here.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' A blocked door 4 is logged and displayed like any other result; only the
                        ' relay and antipassback steps are skipped.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 5 uses estinip5, ventcontrol Timer5, usu5 and img5, ipp5, rp5 and segaper5.
                Case "5"
                    ' estinip5 "1" means blocked; "01" or " 1" do not equal "1", so they let the
                    ' door open.
                    If estinip5.Text <> "1" Then
                        ventcontrol.Timer5.Enabled = True
                        ventcontrol.usu5.Text = nom_usu_term14
                        ' A photo error for door 5 only clears ventcontrol.img5.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img5)
                            End If
                        Catch ex As Exception
                            ventcontrol.img5.Image = Nothing
                        End Try


                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' The ipp tests compare text, not numbers. ipp5 "05" matches none of "1"
                        ' to "15", so no relay fires while the message still says granted.
                        If ipp5.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        ' Example: with the act_antipassback setting at "1" and es5 "S", the user
                        ' is set to "F" after door 5 opens.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 5 result; the user's antipassback state stays as it was.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 6 uses estinip6, ventcontrol Timer6, usu6 and img6, ipp6, rp6 and segaper6.
                Case "6"
                    ' The block check for door 6 reads estinip6 only; other doors' flags do not
                    ' matter here.
                    If estinip6.Text <> "1" Then
                        ventcontrol.Timer6.Enabled = True
                        ventcontrol.usu6.Text = nom_usu_term14
                        ' With no_Foto at "1" no photo is loaded into img6, and the picture there
                        ' stays unchanged.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img6)
                            End If
                        Catch ex As Exception
                            ventcontrol.img6.Image = Nothing
                        End Try


                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Example: ipp6 "2", rp6 "4" and segaper6 "12" give
                        ' KBIOMAXctl2.ActivateRelay(3, 120).
                        If ipp6.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        ' For door 6 the es6 box picks the antipassback direction.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 6: message set, no hardware call.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 7 uses estinip7, ventcontrol Timer7, usu7 and img7, ipp7, rp7 and segaper7.
                Case "7"
                    ' Door 7 opens unless estinip7 is exactly "1".
                    If estinip7.Text <> "1" Then
                        ventcontrol.Timer7.Enabled = True
                        ventcontrol.usu7.Text = nom_usu_term14
                        ' Photo failures on door 7 blank ventcontrol.img7 and nothing else.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img7)
                            End If
                        Catch ex As Exception
                            ventcontrol.img7.Image = Nothing
                        End Try


                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Val reads leading digits and ignores the rest, so segaper7 "3s" counts
                        ' as 3. With rp7 "1" and ipp7 "7" the call is KBIOMAXctl7.ActivateRelay(0,
                        ' 30).
                        If ipp7.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        ' Door 7's es7 box decides the antipassback call when the setting is "1".
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 7 message, stored as its 20-character prefix.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 8 uses estinip8, ventcontrol Timer8, usu8 and img8, ipp8, rp8 and segaper8.
                Case "8"
                    ' estinip8 "1" blocks door 8 before the ventcontrol timer is started.
                    If estinip8.Text <> "1" Then
                        ventcontrol.Timer8.Enabled = True
                        ventcontrol.usu8.Text = nom_usu_term14
                        ' A photo error leaves ventcontrol.img8 empty and the opening proceeds.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img8)
                            End If
                        Catch ex As Exception
                            ventcontrol.img8.Image = Nothing
                        End Try


                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' An empty rp8 makes Val return 0, so the first argument becomes -1. For
                        ' example ipp8 "8" with segaper8 "2" calls KBIOMAXctl8.ActivateRelay(-1,
                        ' 20).
                        If ipp8.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        ' es8 decides door 8's antipassback direction.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 8 result.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 9 uses estinip9, ventcontrol Timer9, usu9 and img9, ipp9, rp9 and segaper9.
                Case "9"
                    ' estinip9 "1" blocks door 9; any other text opens it.
                    If estinip9.Text <> "1" Then
                        ventcontrol.Timer9.Enabled = True
                        ventcontrol.usu9.Text = nom_usu_term14
                        ' Photo errors clear ventcontrol.img9 only.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img9)
                            End If
                        Catch ex As Exception
                            ventcontrol.img9.Image = Nothing
                        End Try


                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Leading or trailing spaces defeat the text match: ipp9 " 9" equals none
                        ' of the tested strings, so door 9 fires no relay.
                        If ipp9.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        ' es9 gives door 9's antipassback direction; "S" becomes "F" and "E"
                        ' becomes "D".
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 9 result.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 10 uses estinip10, ventcontrol Timer10, usu10 and img10, ipp10, rp10 and
                ' segaper10.
                Case "10"
                    ' estinip10 "1" blocks door 10.
                    If estinip10.Text <> "1" Then
                        ventcontrol.Timer10.Enabled = True
                        ventcontrol.usu10.Text = nom_usu_term14
                        ' Photo failures clear ventcontrol.img10.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img10)
                            End If
                        Catch ex As Exception
                            ventcontrol.img10.Image = Nothing
                        End Try


                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Several doors can share one controller on different relays. With ipp10
                        ' "1" and rp10 "3", door 10 drives relay index 2 on KBIOMAXctl1, the same
                        ' control door 1 uses when ipp1 is "1".
                        If ipp10.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        ' es10 gives door 10's direction; a blank es10 means no antipassback
                        ' change.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 10 result.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 11 uses estinip11, ventcontrol Timer11, usu11 and img11, ipp11, rp11 and
                ' segaper11.
                Case "11"
                    ' estinip11 "1" blocks door 11.
                    If estinip11.Text <> "1" Then
                        ventcontrol.Timer11.Enabled = True
                        ventcontrol.usu11.Text = nom_usu_term14
                        ' Photo failures clear ventcontrol.img11.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img11)
                            End If
                        Catch ex As Exception
                            ventcontrol.img11.Image = Nothing
                        End Try


                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Example: ipp11 "11", rp11 "8" and segaper11 "6" give
                        ' KBIOMAXctl11.ActivateRelay(7, 60).
                        If ipp11.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        ' es11 gives door 11's antipassback direction.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 11 result.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 12 uses estinip12, ventcontrol Timer12, usu12 and img12, ipp12, rp12 and
                ' segaper12.
                Case "12"
                    ' estinip12 "1" blocks door 12.
                    If estinip12.Text <> "1" Then
                        ventcontrol.Timer12.Enabled = True
                        ventcontrol.usu12.Text = nom_usu_term14
                        ' Photo failures clear ventcontrol.img12.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img12)
                            End If
                        Catch ex As Exception
                            ventcontrol.img12.Image = Nothing
                        End Try


                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Example: ipp12 "12", rp12 "1" and segaper12 "2" give
                        ' KBIOMAXctl12.ActivateRelay(0, 20).
                        If ipp12.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        ' es12 gives door 12's antipassback direction.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 12 result.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 13 uses estinip13, ventcontrol Timer13, usu13 and img13, ipp13, rp13 and
                ' segaper13.
                Case "13"
                    ' estinip13 "1" blocks door 13.
                    If estinip13.Text <> "1" Then
                        ventcontrol.Timer13.Enabled = True
                        ventcontrol.usu13.Text = nom_usu_term14
                        ' Photo failures clear ventcontrol.img13.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img13)
                            End If
                        Catch ex As Exception
                            ventcontrol.img13.Image = Nothing
                        End Try

                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Text with no leading number counts as zero: segaper13 "abc" gives Val 0,
                        ' so with ipp13 "13" and rp13 "1" the call is
                        ' KBIOMAXctl13.ActivateRelay(0, 0).
                        If ipp13.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        ' es13 gives door 13's antipassback direction.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 13 result.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 14 is also where a puerta14 of "0" ends up, through the loop at the top of
                ' this branch. It uses estinip14, ventcontrol Timer14, usu14 and img14, ipp14,
                ' rp14 and segaper14.
                Case "14"
                    ' estinip14 "1" blocks door 14, including events that arrived with no door.
                    If estinip14.Text <> "1" Then
                        ventcontrol.Timer14.Enabled = True
                        ventcontrol.usu14.Text = nom_usu_term14
                        ' Photo failures clear ventcontrol.img14.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img14)
                            End If
                        Catch ex As Exception
                            ventcontrol.img14.Image = Nothing
                        End Try


                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Example: ipp14 "14", rp14 "2" and segaper14 "5" give
                        ' KBIOMAXctl14.ActivateRelay(1, 50).
                        If ipp14.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        ' es14 gives door 14's antipassback direction.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 14 result.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Door 15 uses estinip15, ventcontrol Timer15, usu15 and img15, ipp15, rp15 and
                ' segaper15.
                Case "15"
                    ' estinip15 "1" blocks door 15.
                    If estinip15.Text <> "1" Then
                        ventcontrol.Timer15.Enabled = True
                        ventcontrol.usu15.Text = nom_usu_term14
                        ' Photo failures clear ventcontrol.img15.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_14, "imagen", ventcontrol.img15)
                            End If
                        Catch ex As Exception
                            ventcontrol.img15.Image = Nothing
                        End Try

                        mensaje0 = "Apertura Concedida, " & nom_usu_term14

                        ' Example: ipp15 "3", rp15 "2" and segaper15 "7" give
                        ' KBIOMAXctl3.ActivateRelay(1, 70).
                        If ipp15.Text = "1" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl1.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "2" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl2.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "3" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl3.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "4" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl4.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "5" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl5.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "6" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl6.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "7" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl7.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "8" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl8.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "9" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl9.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "10" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl10.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "11" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl11.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "12" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl12.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "13" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl13.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "14" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl14.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "15" Then
                            Dim retval As Byte
                            retval = KBIOMAXctl15.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        ' es15 gives door 15's antipassback direction.
                        If My.Settings.act_antipassback = "1" Then
                            Dim interaccion As String
                            Select Case puerta14
                                Case "1"
                                    interaccion = es1.Text
                                Case "2"
                                    interaccion = es2.Text
                                Case "3"
                                    interaccion = es3.Text
                                Case "4"
                                    interaccion = es4.Text
                                Case "5"
                                    interaccion = es5.Text
                                Case "6"
                                    interaccion = es6.Text
                                Case "7"
                                    interaccion = es7.Text
                                Case "8"
                                    interaccion = es8.Text
                                Case "9"
                                    interaccion = es9.Text
                                Case "10"
                                    interaccion = es10.Text
                                Case "11"
                                    interaccion = es11.Text
                                Case "12"
                                    interaccion = es12.Text
                                Case "13"
                                    interaccion = es13.Text
                                Case "14"
                                    interaccion = es14.Text
                                Case "15"
                                    interaccion = es15.Text
                            End Select
                            Select Case interaccion
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term14, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 15 result.
                        mensaje0 = "Puerta Bloqueada,   " & nom_usu_term14
                    End If
                ' Only door texts outside "1" to "15" get here, such as "" or "16", because "0"
                ' was already turned into "14". No relay, ventcontrol or antipassback step runs,
                ' but the event is still logged.
                Case Else
                    mensaje0 = "Puerta Erronea,     " & nom_usu_term14
            End Select
            ' Date and time come from this one read of the clock, so the stored fecha and hora
            ' match each other.
            Dim hora As Date = Now
            ' The date text is in year, month, day order, with the time part dropped by hora.Date.
            Dim fecha14 As String = Format(hora.Date, "yyyy/MM/dd")
            ' Every prefix this branch writes is exactly 20 characters: "Apertura Concedida, ",
            ' "Puerta Bloqueada,   " and "Puerta Erronea,     ". Taking the first 20 characters
            ' therefore stores the result without the user name.
            Dim mensajebd As String = Mid(mensaje0, 1, 20)
            ' Closing first means Open below does not meet a connection left open. If dbCon is
            ' Nothing, the Open call throws inside the Try and the error goes to
            ' insertar_notificacion.
            If Not (dbCon Is Nothing) Then dbCon.Close()
            Try
                ' The relay has already been driven by this point, so a failed connection or
                ' insert only produces an "Error" notification with flag "0". The opening is not
                ' undone.
                dbCon.Open()
                Dim command14 As New MySqlCommand
                With command14
                    .CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    ' Appending "" turns a Nothing field into an empty string, so each parameter
                    ' receives text.
                    .Parameters.AddWithValue("@codusuario", id_usu_term14 & "")
                    .Parameters.AddWithValue("@usuario", nom_usu_term14 & "")
                    .Parameters.AddWithValue("@fecha", fecha14)
                    ' TimeSpan.ToString gives hours, minutes, seconds and a seven-digit fraction, for
                    ' example "14:05:09.1234567". Date and time both come from the same clock read.
                    .Parameters.AddWithValue("@hora", hora.TimeOfDay.ToString)
                    ' Stores the door as text after any "0" to "14" change, so such an event is
                    ' logged with Puerta "14".
                    .Parameters.AddWithValue("@puerta", puerta14 & "")
                    ' Only the 20-character prefix goes into Resultado; the name is stored
                    ' separately in usuario.
                    .Parameters.AddWithValue("@resultado", mensajebd & "")
                    .CommandType = CommandType.Text
                    .Connection = dbCon
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try
            ' Closed whether the insert worked or the Catch ran.
            dbCon.Close()

            ' Now is read again here, so the shown time can differ slightly from the hora stored
            ' in the row.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta14 & " por " & nom_usu_term14 & " a las " & Now & ", resultado: " & mensaje0
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta14 & " por " & nom_usu_term14 & " a las " & Now & ", resultado: " & mensaje0

            ' The balloon text is always set, but it is only shown when no_globos is not "1"; 10
            ' is passed as the timeout argument.
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(10)
            End If

        ElseIf num_menu_term_14 = "0,1,2,no" Then
            ' Denied path: no door check, relay or antipassback change. The prefix "ACCESO
            ' DENEGADO,    " is 20 characters, so the stored Resultado again leaves out the name.
            mensaje0 = "ACCESO DENEGADO,    " & nom_usu_term14
            Dim hora As Date = Now
            Dim fecha14 As String = Format(hora.Date, "yyyy/MM/dd")
            Dim mensajebd As String = Mid(mensaje0, 1, 20)
            ' Same insert as the granted path, but the "0" to "14" conversion did not run here, so
            ' a denied event with no door is logged with Puerta "0".
            If Not (dbCon Is Nothing) Then dbCon.Close()
            Try
                ' A failed connection or insert is reported through insertar_notificacion with
                ' flag "0", and the method carries on to update the screen.
                dbCon.Open()
                Dim command14 As New MySqlCommand
                With command14
                    .CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    .Parameters.AddWithValue("@codusuario", id_usu_term14 & "")
                    .Parameters.AddWithValue("@usuario", nom_usu_term14 & "")
                    .Parameters.AddWithValue("@fecha", fecha14)
                    .Parameters.AddWithValue("@hora", hora.TimeOfDay.ToString)
                    .Parameters.AddWithValue("@puerta", puerta14 & "")
                    .Parameters.AddWithValue("@resultado", mensajebd & "")
                    .CommandType = CommandType.Text
                    .Connection = dbCon
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try
            dbCon.Close()
            ' Status bar and balloon use the full message with the name, unlike the 20-character
            ' database copy.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta14 & " por " & nom_usu_term14 & " a las " & Now & ", resultado: " & mensaje0
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta14 & " por " & nom_usu_term14 & " a las " & Now & ", resultado: " & mensaje0

            ' Balloon shown only when the no_globos setting is not "1".
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(10)
            End If

        Else
        End If
        ' Set for every state that reaches this point, including the empty Else. Only "0,0,2,1"
        ' skips it.
        tTOutFinMis = 10
        ' With a user name the last-access panel shows name, time, terminal description and photo.
        ' With an empty name only cod_acc_term_14 is shown, and the panel's time, type and photo
        ' keep their earlier values.
        If nom_usu_term14 <> "" Then
            ult_Acceso.usu_e.Text = nom_usu_term14
            ult_Acceso.fecha_E.Text = Now
            usu_e.Text = nom_usu_term14
            ' desc14 holds the terminal text shown beside the user.
            ult_Acceso.t_e.Text = desc14.Text
            ' With a door set the type shown is "Acceso", as tipo_mostrar gets below.
            ult_Acceso.tipo_e.Text = If(puerta14 <> "0" And puerta14 <> 0, "Acceso", tipo14)
            ' Same guarded photo load as on ventcontrol: any exception clears foto_e instead of
            ' stopping the update.
            Try
                If My.Settings.no_Foto <> "1" Then
                    Bytes_imagen(imagen_u_t_14, "imagen", ult_Acceso.foto_e)
                End If
            Catch ex As Exception
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else
            ' Without a name, the access code is the only way the panel can identify the event.
            ult_Acceso.usu_e.Text = cod_acc_term_14
            usu_e.Text = cod_acc_term_14
        End If
        ' puerta14 is compared both as text and as a number. A text such as "00" counts as no
        ' door, because the numeric comparison sees 0.
        If puerta14 <> "0" And puerta14 <> 0 Then
            ' With door "3" and message "Apertura Concedida, U" this shows "Puerta Nº 3 resultado:
            ' Apertura Concedida, U". A door with an empty or Nothing message falls back to ACCESO
            ' DENEGADO.
            If mensaje0 <> "" Then
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta14 & " resultado: " & mensaje0
            Else
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta14 & " resultado: ACCESO DENEGADO"
            End If
        Else
            ' With no door the raw message is shown. For the empty Else branch that is Nothing, so
            ' the field is cleared.
            ult_Acceso.datos_e.Text = mensaje0
        End If
        ' Runs after the panel is filled and before the *_mostrar fields below are refreshed, so
        ' anything it reads from those fields is still the previous event's.
        reubicacion_De_Datos()
        ' usu_mostrar may be empty when no user name was set, while the panel above shows the
        ' access code in that case.
        usu_mostrar = nom_usu_term14
        ' Builds datos_mostrar with the same rule as the panel text above, so both agree.
        If puerta14 <> "0" And puerta14 <> 0 Then
            ' tipo14 becomes "Acceso" only when a door is set. tipo_mostrar and the id check below
            ' see this value before tipo14 goes back to "Fichaje" at the end.
            tipo14 = "Acceso"
            If mensaje0 <> "" Then
                datos_mostrar = "Puerta Nº " & puerta14 & " resultado: " & mensaje0
            Else
                datos_mostrar = "Puerta Nº " & puerta14 & " resultado: ACCESO DENEGADO"
            End If
        Else
            datos_mostrar = mensaje0
        End If
        ' Another clock read, separate from the one used for the accesos row.
        fecha_mostrar = Now
        term_mostrar = desc14.Text
        tipo_mostrar = tipo14
        imagen_mostrar = imagen_u_t_14
        ' The message always goes to KBIOMAXctl14's display, whichever controller drove the relay.
        ' The values 35 and 2 are passed as they stand, and an empty or Nothing message skips the
        ' write.
        If mensaje0 <> "" Then
            Dim retval As Byte
            retval = KBIOMAXctl14.WriteDisplay2(mensaje0, 35, 2)
        End If

        ' seg_fich14 "1" keeps the menu state and user id for a follow-up call, and any other
        ' value resets them. "0,2,2,2,si" sets it to "0", so that state always resets.
        If seg_fich14 <> "1" Then
            Timer20.Enabled = True
            ' Returning the menu to "0" means the next call matches none of the branches above
            ' until other code sets a new state.
            num_menu_term_14 = "0"
            ' The user id is kept only when tt14.Text is "2" and the event was a door event
            ' (tipo14 "Acceso"). Otherwise it becomes "----".
            If tt14.Text = "2" And tipo14 = "Acceso" Then
            Else
                id_usu_term14 = "----"
            End If
        Else

        End If
        ' These two resets run for every state that reaches here, including the seg_fich14 "1"
        ' path. The next call therefore starts as a clocking event with no door, unless other code
        ' sets puerta14 first.
        tipo14 = "Fichaje"
        puerta14 = "0"
        ' For a door event the message appears twice, because datos_mostrar already contains it.
        ' Example: "Terminal 14 - Puerta Nº 2 resultado: Apertura Concedida, U - Apertura
        ' Concedida, U".
        insertar_notificacion("Terminal 14 - " & datos_mostrar & " - " & mensaje0, "1")
    End Sub
End Class
