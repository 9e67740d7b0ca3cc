' Handles the outcome of one identification event on terminal 3. ShowWelcome3 reads the menu state
' in num_menu_term_3 to build a caption. On a grant it resolves the door in puerta3, drives that
' door's relay through the KBIOMAXctl control named by its ipp field, and may change the user's
' antipassback state. Grants and denials are inserted into the MySQL accesos table over the shared
' dbCon and shown in the status bar and a tray balloon. Most paths then fill ult_Acceso and the
' shared *_mostrar fields, write the caption to terminal 3's display and reset tipo3 and puerta3
' for the next event.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports System.DirectoryServices
Imports System.Web
Imports System.Drawing.Printing
Imports NITGEN.SDK.NBioBSP
Imports System.Math
Imports Microsoft.Win32

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a caption from the terminal-3 event fields (nom_usu_term3, id_usu_term3, puerta3,
    ''' tipo3, imagen_u_t_3 and others) and sends it to the hardware, the database and the UI.
    ''' Callers must set num_menu_term_3 and those fields before calling. Every path except the
    ''' "0,0,2,1" early return ends by setting num_menu_term_3 to "0", tipo3 to "Fichaje" and
    ''' puerta3 to "0". A second call without fresh state therefore finds the terminal idle.
    ''' </summary>
    Private Sub ShowWelcome3(ByVal sUserName As String)

        ' Holds the Byte returned by each ActivateRelay call, and later by WriteDisplay2. Each
        ' assignment replaces the previous value, so after the display write it holds only that
        ' call's return.
        Dim result As Byte


        ' The outcome text for this event. It is assigned only inside the Select below. For a menu
        ' state that no case lists, it stays Nothing. VB string comparison treats Nothing as equal
        ' to "", so the later TextCaption3 <> "" tests take the empty branch and the display write
        ' is skipped.
        Dim TextCaption3 As String
        ' Each door block has its own holder: door N's block stores the es field it reads in
        ' estadoPuertaN. A call enters at most one door block, so at most one of these is
        ' assigned. They start as Nothing, which matches neither "S" nor "E".
        Dim estadoPuerta2, estadoPuerta1, estadoPuerta3, estadoPuerta4, estadoPuerta5, estadoPuerta6, estadoPuerta7, estadoPuerta8, estadoPuerta9, estadoPuerta10, estadoPuerta11, estadoPuerta12, estadoPuerta13, estadoPuerta14, estadoPuerta15 As String
        ' num_menu_term_3 is a comma-joined path string for where terminal 3's menu flow ended.
        ' Only exact text matches a case. A value with extra spaces or a different number of steps
        ' reaches no case, leaves TextCaption3 unset, and still runs the common tail after End
        ' Select.
        Select Case num_menu_term_3
            ' This state returns before the common tail. Nothing is logged, displayed or notified,
            ' and num_menu_term_3, tipo3, puerta3, seg_fich3 and the user fields keep their
            ' current values for whatever runs next on terminal 3.
            Case "0,0,2,1"
                Exit Sub
            ' Incident caption: the text in estinciden_term3, then " Inci N" and the incident
            ' number, then the user name. For example, estinciden_term3 "A", inci_term3 "4" and
            ' nom_usu_term3 "USER" give "A Inci N4: USER". This case writes no accesos row; the
            ' caption reaches only the screens, the terminal display and the notification.
            Case "0,0,2,1,1"
                TextCaption3 = estinciden_term3 & " Inci N" & inci_term3 & ": " & nom_usu_term3
            ' Same layout as the state above, with " N" in place of " Inci N". The same inputs
            ' give "A N4: USER". No accesos row is written here either.
            Case "0,0b,2,1,1"
                TextCaption3 = estinciden_term3 & " N" & inci_term3 & ": " & nom_usu_term3
            ' Clocking caption: the time text, the value of Estado3, then the name. For example,
            ' tiempo_fichaje_term3 "08:00", Estado3 "X" and nom_usu_term3 "USER" give "08:00 X:
            ' USER". The caption goes to ult_Acceso, the display and the notification, but not to
            ' accesos.
            Case "0,2,1"
                TextCaption3 = tiempo_fichaje_term3 & " " & Estado3 & ": " & nom_usu_term3
            ' Same caption as "0,2,1". Setting seg_fich3 to "0" makes the reset block near the end
            ' run, because that block is skipped only when seg_fich3 is "1". This path therefore
            ' always clears cod_acc_term_3 and starts Timer4. It also replaces id_usu_term3 with
            ' "----" unless the tt3 and tipo3 test keeps it.
            Case "0,2,2,2,si"
                TextCaption3 = tiempo_fichaje_term3 & " " & Estado3 & ": " & nom_usu_term3
                seg_fich3 = "0"
            ' Granted access: resolve the door, open it unless it is blocked, then log. puerta3
            ' selects one of fifteen door blocks. They differ only in the numbered controls they
            ' read: estinipN, ippN, rpN, segaperN, esN, and ventcontrol's TimerN, usuN and imgN.
            ' Adding a door means copying a whole block and renumbering each of those references.
            Case "0,1,2,si"
                ' The loop exists only so that case "0" can rewrite puerta3 and be matched again.
                ' It has no exit condition of its own, and every other case ends in Exit Do. It
                ' therefore runs at most twice: for example, "0" becomes "3" on the first pass and
                ' door 3's block runs on the second.
                Do

                    ' Matching is on exact text. "01", " 1" or "16" all fall to Case Else and give
                    ' "Puerta Erronea" with no relay activity.
                    Select Case puerta3

                        ' With no door recorded, terminal 3 defaults to door 3. Because puerta3
                        ' itself is changed, the accesos row, the status bar, ult_Acceso and
                        ' datos_mostrar all report door 3. Only the final reset sets it back to
                        ' "0".
                        Case "0"
                            puerta3 = "3"

                        ' Door 1. Its duration comes from segaper, the only duration field without
                        ' a number suffix. Every other door-1 control ends in 1: estinip1, ipp1,
                        ' rp1, es1, and ventcontrol's Timer1, usu1 and img1.
                        Case "1"  '' PUERTA 1

                            ' The door counts as blocked only when estinip1 holds exactly "1". An
                            ' empty field, "0", " 1" or anything else lets the grant proceed. When
                            ' it is blocked, no timer, name, photo, relay or antipassback work
                            ' happens; only the caption changes.
                            If estinip1.Text <> "1" Then
                                ' The timer, name and picture on ventcontrol are per door, so
                                ' events on different doors touch separate controls. The timer is
                                ' started before the name and photo are placed.
                                ventcontrol.Timer1.Enabled = True

                                ventcontrol.usu1.Text = nom_usu_term3
                                ' The photo load is best-effort. When no_Foto is exactly "1" it is
                                ' skipped, and img1 keeps whatever it showed before. Otherwise
                                ' Bytes_imagen gets terminal 3's image data, the text "imagen" and
                                ' the target control.
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img1)
                                    End If
                                Catch ex As Exception
                                    ' Only img1 is cleared on failure. The exception is dropped,
                                    ' and the caption and relay steps still run, so a bad image
                                    ' never stops the door from opening.
                                    ventcontrol.img1.Image = Nothing
                                End Try
                                ' Every outcome label is padded to exactly 20 characters.
                                ' "Apertura Concedida," is 19 characters plus one space, "Puerta
                                ' Bloqueada," is 17 plus three, "Puerta Erronea," is 15 plus five,
                                ' and "ACCESO DENEGADO," is 16 plus four. Mid(TextCaption3, 1, 20)
                                ' later stores just the label in accesos, without the name.
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' Door 1 can be wired to any of fifteen controllers; ipp1 names
                                ' one by the exact text "1" to "15". The tests are separate Ifs,
                                ' but the field holds a single value, so at most one ActivateRelay
                                ' call runs. Any other ipp1 value, including empty, makes no call,
                                ' and the grant caption above stays.
                                If ipp1.Text = "1" Then
                                    ' Both arguments come from Val. The relay is the 1-based
                                    ' number in rp1 minus one; the second value is ten times
                                    ' segaper. With rp1 "2" and segaper "5" the call gets 1 and
                                    ' 50. Val reads leading digits and gives 0 for empty or
                                    ' non-numeric text, so an empty rp1 sends -1.
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If
                                If ipp1.Text = "15" Then
                                    ' Last of the fifteen tests. An ipp1 of "16" or "01" matches
                                    ' none of them and leaves result unchanged.
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If

                                ' Antipassback bookkeeping runs only when the setting is exactly
                                ' "1", and only after the relay call. Blocked doors, unknown doors
                                ' and denials never change the user's state.
                                If My.Settings.act_antipassback = "1" Then

                                    ' At this point puerta3 always equals this branch's door
                                    ' number, so this lookup reads es1 here, es2 in the door 2
                                    ' branch, and so on. If puerta3 matches no case, estadoPuerta1 stays
                                    ' Nothing and no state change follows.
                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta1 = es1.Text
                                        Case "2"
                                            estadoPuerta1 = es2.Text
                                        Case "3"
                                            estadoPuerta1 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta1 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta1 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta1 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta1 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta1 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta1 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta1 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta1 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta1 = es12.Text
                                        Case "13"
                                            estadoPuerta1 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta1 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta1 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' The door's es text decides the new state for id_usu_term3:
                                    ' "S" sends "F" and "E" sends "D". Any other text, including
                                    ' an empty field, makes no call. id_usu_term3 is still this
                                    ' event's user at this point, because its reset to "----"
                                    ' happens only at the end.
                                    Select Case estadoPuerta1

                                        Case "S"
                                            ' Nothing in this method catches an exception from
                                            ' this call. One thrown here leaves ShowWelcome3 after
                                            ' the relay has already fired, so the accesos insert,
                                            ' the screens and the final reset for this event would
                                            ' not run.
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                ' Blocked door: the caption pads "Puerta Bloqueada," to 20
                                ' characters. The event still goes to accesos and the screens as a
                                ' door access, with that label as the result.
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            ' Leaves the loop after either the open or the blocked outcome.
                            ' Without it, the unconditional Do would re-enter this same case
                            ' forever, since puerta3 is not changed here.
                            Exit Do
                        ' Door 2 repeats door 1's steps with estinip2, ipp2, rp2, segaper2, es2,
                        ' and ventcontrol's Timer2, usu2 and img2. estadoPuerta2 holds the state
                        ' text.
                        Case "2" '' PUERTA 2

                            ' estinip2 "1" blocks door 2 even though the user was accepted. The
                            ' caption then reports the block instead of the grant, and no relay on
                            ' any controller is touched.
                            If estinip2.Text <> "1" Then
                                ventcontrol.Timer2.Enabled = True

                                ventcontrol.usu2.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img2)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img2.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' Two doors can share one controller by naming the same number.
                                ' For example, ipp1 and ipp2 both "1" with rp1 "1" and rp2 "2"
                                ' drive relays 0 and 1 of KBIOMAXctl1.
                                If ipp2.Text = "1" Then
                                    ' With rp2 "3" and segaper2 "4", the controller chosen by ipp2
                                    ' gets relay 2 and the value 40.
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If
                                If ipp2.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta2 = es1.Text
                                        Case "2"
                                            estadoPuerta2 = es2.Text
                                        Case "3"
                                            estadoPuerta2 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta2 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta2 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta2 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta2 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta2 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta2 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta2 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta2 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta2 = es12.Text
                                        Case "13"
                                            estadoPuerta2 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta2 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta2 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' es2 is read as it stands at the moment of the grant. Editing
                                    ' that field changes the outcome for the next grant
                                    ' immediately: "E" there sends "D" for id_usu_term3.
                                    Select Case estadoPuerta2

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select

                                End If
                            Else
                                ' Same 20-character blocked label as door 1. The door number
                                ' logged with it comes from puerta3, which is "2" here.
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 3 is reached either with puerta3 "3" or through the "0" default
                        ' above. Events with no door recorded therefore use estinip3, ipp3, rp3,
                        ' segaper3, es3, and ventcontrol's Timer3, usu3 and img3.
                        Case "3" '' PUERTA 3

                            ' When door 3 is reached through the default and estinip3 is "1", the
                            ' event is logged as a blocked access on door 3, not as an access with
                            ' no door.
                            If estinip3.Text <> "1" Then
                                ventcontrol.Timer3.Enabled = True
                                ventcontrol.usu3.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img3)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img3.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' With rp3 "1" and segaper3 "3", the controller named by ipp3 gets
                                ' relay 0 and the value 30.
                                If ipp3.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If
                                If ipp3.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    ' When door 3 was chosen through the "0" default, puerta3
                                    ' already holds "3" here, so this lookup still lands on es3.
                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta3 = es1.Text
                                        Case "2"
                                            estadoPuerta3 = es2.Text
                                        Case "3"
                                            estadoPuerta3 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta3 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta3 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta3 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta3 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta3 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta3 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta3 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta3 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta3 = es12.Text
                                        Case "13"
                                            estadoPuerta3 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta3 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta3 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' Only "S" and "E" are acted on, and the text is compared
                                    ' exactly. A lower-case "s" in es3 makes no state change.
                                    Select Case estadoPuerta3

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 4: estinip4, ipp4, rp4, segaper4, es4, and ventcontrol's Timer4,
                        ' usu4 and img4. ventcontrol.Timer4 belongs to ventcontrol and is separate
                        ' from the form's own Timer4, which the reset block near the end enables.
                        Case "4" '' PUERTA 4

                            ' Blocking door 4 through estinip4 does not stop the accesos row,
                            ' which is written with Resultado "Puerta Bloqueada,   ".
                            If estinip4.Text <> "1" Then
                                ventcontrol.Timer4.Enabled = True
                                ventcontrol.usu4.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img4)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img4.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' Val always takes a period as the decimal point, whatever the
                                ' culture. segaper4 "2.5" gives 25 for the second argument, while
                                ' "2,5" stops at the comma and gives 20.
                                If ipp4.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If ipp4.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                                End If
                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta4 = es1.Text
                                        Case "2"
                                            estadoPuerta4 = es2.Text
                                        Case "3"
                                            estadoPuerta4 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta4 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta4 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta4 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta4 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta4 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta4 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta4 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta4 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta4 = es12.Text
                                        Case "13"
                                            estadoPuerta4 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta4 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta4 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' The state change uses id_usu_term3, not the displayed name,
                                    ' so the same person under another id is tracked separately.
                                    Select Case estadoPuerta4

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 5: estinip5, ipp5, rp5, segaper5, es5, and ventcontrol's Timer5,
                        ' usu5 and img5, with estadoPuerta5 as the holder.
                        Case "5" '' PUERTA 5

                            ' Any estinip5 value other than exactly "1" counts as open, including
                            ' an empty field on a door that was never configured.
                            If estinip5.Text <> "1" Then
                                ventcontrol.Timer5.Enabled = True
                                ventcontrol.usu5.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img5)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img5.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' With rp5 "4" and segaper5 "3", the controller named by ipp5 gets
                                ' relay 3 and the value 30.
                                If ipp5.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If
                                If ipp5.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta5 = es1.Text
                                        Case "2"
                                            estadoPuerta5 = es2.Text
                                        Case "3"
                                            estadoPuerta5 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta5 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta5 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta5 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta5 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta5 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta5 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta5 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta5 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta5 = es12.Text
                                        Case "13"
                                            estadoPuerta5 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta5 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta5 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' es5 "S" passes "F" for the current id_usu_term3. Because the
                                    ' antipassback step runs after the relay call, the door is
                                    ' already opening when the state changes.
                                    Select Case estadoPuerta5

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 6: estinip6, ipp6, rp6, segaper6, es6, and ventcontrol's Timer6,
                        ' usu6 and img6.
                        Case "6" '' PUERTA 6

                            ' estinip6 is compared as text, so "1.0" or " 1" does not block door
                            ' 6, even though Val would read them as 1.
                            If estinip6.Text <> "1" Then
                                ventcontrol.Timer6.Enabled = True
                                ventcontrol.usu6.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img6)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img6.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' The controller number in ipp6 does not have to match the door
                                ' number. For example, ipp6 "10", rp6 "2" and segaper6 "1" drive
                                ' KBIOMAXctl10 with relay 1 and the value 10.
                                If ipp6.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If
                                If ipp6.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta6 = es1.Text
                                        Case "2"
                                            estadoPuerta6 = es2.Text
                                        Case "3"
                                            estadoPuerta6 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta6 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta6 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta6 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta6 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta6 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta6 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta6 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta6 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta6 = es12.Text
                                        Case "13"
                                            estadoPuerta6 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta6 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta6 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' Same mapping as the other doors: "S" sends "F", "E" sends
                                    ' "D", and anything else leaves the user's state alone.
                                    Select Case estadoPuerta6

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 7: estinip7, ipp7, rp7, segaper7, es7, and ventcontrol's Timer7,
                        ' usu7 and img7.
                        Case "7" '' PUERTA 7

                            ' A blocked door 7 skips the ventcontrol update, so usu7 and img7
                            ' still show the previous person admitted there.
                            If estinip7.Text <> "1" Then
                                ventcontrol.Timer7.Enabled = True
                                ventcontrol.usu7.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img7)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img7.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' Val skips blanks. rp7 " 4" still reads as 4, so relay 3 is used;
                                ' segaper7 " 2" gives 20.
                                If ipp7.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If
                                If ipp7.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta7 = es1.Text
                                        Case "2"
                                            estadoPuerta7 = es2.Text
                                        Case "3"
                                            estadoPuerta7 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta7 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta7 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta7 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta7 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta7 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta7 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta7 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta7 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta7 = es12.Text
                                        Case "13"
                                            estadoPuerta7 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta7 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta7 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' estadoPuerta7 is local to this call and starts as Nothing on
                                    ' each call, so no state carries over from a previous event.
                                    Select Case estadoPuerta7

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 8: estinip8, ipp8, rp8, segaper8, es8, and ventcontrol's Timer8,
                        ' usu8 and img8.
                        Case "8" '' PUERTA 8

                            ' The block check happens before anything is shown, so
                            ' ventcontrol.Timer8 is started only for admitted users.
                            If estinip8.Text <> "1" Then
                                ventcontrol.Timer8.Enabled = True
                                ventcontrol.usu8.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img8)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img8.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' With rp8 and segaper8 both empty, Val gives 0 for each, so the
                                ' selected controller receives -1 and 0.
                                If ipp8.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If
                                If ipp8.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta8 = es1.Text
                                        Case "2"
                                            estadoPuerta8 = es2.Text
                                        Case "3"
                                            estadoPuerta8 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta8 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta8 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta8 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta8 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta8 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta8 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta8 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta8 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta8 = es12.Text
                                        Case "13"
                                            estadoPuerta8 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta8 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta8 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' Like the other doors, the antipassback change here depends
                                    ' only on es8, not on whether ActivateRelay reported success
                                    ' in result.
                                    Select Case estadoPuerta8

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 9: estinip9, ipp9, rp9, segaper9, es9, and ventcontrol's Timer9,
                        ' usu9 and img9.
                        Case "9" '' PUERTA 9

                            ' estinip9 "1" gives the blocked caption and skips every later step of
                            ' this block except Exit Do.
                            If estinip9.Text <> "1" Then
                                ventcontrol.Timer9.Enabled = True
                                ventcontrol.usu9.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img9)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img9.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' Val stops at the first character it cannot read. rp9 "3a" gives
                                ' 3, so relay 2 is used; segaper9 "1x" gives 10.
                                If ipp9.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If
                                If ipp9.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta9 = es1.Text
                                        Case "2"
                                            estadoPuerta9 = es2.Text
                                        Case "3"
                                            estadoPuerta9 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta9 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta9 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta9 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta9 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta9 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta9 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta9 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta9 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta9 = es12.Text
                                        Case "13"
                                            estadoPuerta9 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta9 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta9 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' es9 is the only state source for door 9. The user's earlier
                                    ' movements are not consulted in this method.
                                    Select Case estadoPuerta9

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 10 is matched only by the exact two-character text "10". It uses
                        ' estinip10, ipp10, rp10, segaper10, es10, and ventcontrol's Timer10,
                        ' usu10 and img10.
                        Case "10" '' PUERTA 10

                            ' Any estinip10 value other than "1" counts as open, as on every door.
                            If estinip10.Text <> "1" Then
                                ventcontrol.Timer10.Enabled = True
                                ventcontrol.usu10.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img10)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img10.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' The controller test uses the exact text of ipp10; "10" picks
                                ' KBIOMAXctl10 and " 10" picks none.
                                If ipp10.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If
                                If ipp10.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta10 = es1.Text
                                        Case "2"
                                            estadoPuerta10 = es2.Text
                                        Case "3"
                                            estadoPuerta10 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta10 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta10 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta10 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta10 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta10 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta10 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta10 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta10 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta10 = es12.Text
                                        Case "13"
                                            estadoPuerta10 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta10 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta10 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' With es10 empty, neither case matches and id_usu_term3 keeps
                                    ' its antipassback state.
                                    Select Case estadoPuerta10

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 11: estinip11, ipp11, rp11, segaper11, es11, and ventcontrol's
                        ' Timer11, usu11 and img11.
                        Case "11" '' PUERTA 11

                            ' A blocked door 11 still produces a full accesos row, status text,
                            ' balloon and display message.
                            If estinip11.Text <> "1" Then
                                ventcontrol.Timer11.Enabled = True
                                ventcontrol.usu11.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img11)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img11.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' With rp11 "8" and segaper11 "6", the controller named by ipp11
                                ' gets relay 7 and the value 60.
                                If ipp11.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If
                                If ipp11.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta11 = es1.Text
                                        Case "2"
                                            estadoPuerta11 = es2.Text
                                        Case "3"
                                            estadoPuerta11 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta11 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta11 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta11 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta11 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta11 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta11 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta11 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta11 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta11 = es12.Text
                                        Case "13"
                                            estadoPuerta11 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta11 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta11 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' "E" in es11 sends "D", and "S" sends "F"; other text makes
                                    ' no call.
                                    Select Case estadoPuerta11

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 12: estinip12, ipp12, rp12, segaper12, es12, and ventcontrol's
                        ' Timer12, usu12 and img12. es12 is referenced without Me., which names
                        ' the same form field.
                        Case "12" '' PUERTA 12

                            ' estinip12 "1" blocks door 12 only; the other doors' estinip fields
                            ' are not read in this block.
                            If estinip12.Text <> "1" Then
                                ventcontrol.Timer12.Enabled = True
                                ventcontrol.usu12.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img12)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img12.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' With rp12 "2" and segaper12 "10", the controller named by ipp12
                                ' gets relay 1 and the value 100.
                                If ipp12.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If
                                If ipp12.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta12 = es1.Text
                                        Case "2"
                                            estadoPuerta12 = es2.Text
                                        Case "3"
                                            estadoPuerta12 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta12 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta12 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta12 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta12 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta12 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta12 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta12 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta12 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta12 = es12.Text
                                        Case "13"
                                            estadoPuerta12 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta12 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta12 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' estadoPuerta12 holds es12's text only for this decision; it
                                    ' is not stored anywhere else.
                                    Select Case estadoPuerta12

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 13: estinip13, ipp13, rp13, segaper13, es13, and ventcontrol's
                        ' Timer13, usu13 and img13.
                        Case "13" '' PUERTA 13

                            ' Any estinip13 value other than exactly "1" lets the grant go ahead.
                            If estinip13.Text <> "1" Then
                                ventcontrol.Timer13.Enabled = True
                                ventcontrol.usu13.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img13)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img13.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' With rp13 "5" and segaper13 "2", the controller named by ipp13
                                ' gets relay 4 and the value 20.
                                If ipp13.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If
                                If ipp13.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta13 = es1.Text
                                        Case "2"
                                            estadoPuerta13 = es2.Text
                                        Case "3"
                                            estadoPuerta13 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta13 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta13 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta13 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta13 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta13 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta13 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta13 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta13 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta13 = es12.Text
                                        Case "13"
                                            estadoPuerta13 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta13 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta13 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' Same "S" to "F" and "E" to "D" mapping, applied to
                                    ' id_usu_term3.
                                    Select Case estadoPuerta13

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 14: estinip14, ipp14, rp14, segaper14, es14, and ventcontrol's
                        ' Timer14, usu14 and img14.
                        Case "14" '' PUERTA 14

                            ' A blocked door 14 leaves ventcontrol's usu14 and img14 as they were.
                            If estinip14.Text <> "1" Then
                                ventcontrol.Timer14.Enabled = True
                                ventcontrol.usu14.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img14)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img14.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' With rp14 "6" and segaper14 "1", the controller named by ipp14
                                ' gets relay 5 and the value 10.
                                If ipp14.Text = "1" Then
                                    result = KBIOMAXctl1.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If
                                If ipp14.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta14 = es1.Text
                                        Case "2"
                                            estadoPuerta14 = es2.Text
                                        Case "3"
                                            estadoPuerta14 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta14 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta14 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta14 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta14 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta14 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta14 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta14 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta14 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta14 = es12.Text
                                        Case "13"
                                            estadoPuerta14 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta14 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta14 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' No state change unless es14 holds exactly "S" or "E".
                                    Select Case estadoPuerta14

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do
                        ' Door 15, the last one matched. It uses estinip15, ipp15, rp15,
                        ' segaper15, es15, and ventcontrol's Timer15, usu15 and img15. Any higher
                        ' door number goes to Case Else.
                        Case "15" '' PUERTA 15

                            ' estinip15 "1" blocks the door; any other value opens it.
                            If estinip15.Text <> "1" Then
                                ventcontrol.Timer15.Enabled = True
                                ventcontrol.usu15.Text = nom_usu_term3
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_3, "imagen", ventcontrol.img15)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img15.Image = Nothing
                                End Try
                                TextCaption3 = "Apertura Concedida, " & nom_usu_term3
                                ' With rp15 "1" and segaper15 "8", the controller named by ipp15
                                ' gets relay 0 and the value 80.
                                If ipp15.Text = "1" Then

                                    result = KBIOMAXctl1.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)

                                End If
                                If ipp15.Text = "2" Then
                                    result = KBIOMAXctl2.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "3" Then
                                    result = KBIOMAXctl3.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "4" Then
                                    result = KBIOMAXctl4.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "5" Then
                                    result = KBIOMAXctl5.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "6" Then
                                    result = KBIOMAXctl6.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "7" Then
                                    result = KBIOMAXctl7.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "8" Then
                                    result = KBIOMAXctl8.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "9" Then
                                    result = KBIOMAXctl9.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "10" Then
                                    result = KBIOMAXctl10.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "11" Then
                                    result = KBIOMAXctl11.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "12" Then
                                    result = KBIOMAXctl12.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "13" Then
                                    result = KBIOMAXctl13.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "14" Then
                                    result = KBIOMAXctl14.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If
                                If ipp15.Text = "15" Then
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta3
                                        Case "1"
                                            estadoPuerta15 = es1.Text
                                        Case "2"
                                            estadoPuerta15 = es2.Text
                                        Case "3"
                                            estadoPuerta15 = Me.es3.Text
                                        Case "4"
                                            estadoPuerta15 = Me.es4.Text
                                        Case "5"
                                            estadoPuerta15 = Me.es5.Text
                                        Case "6"
                                            estadoPuerta15 = Me.es6.Text
                                        Case "7"
                                            estadoPuerta15 = Me.es7.Text
                                        Case "8"
                                            estadoPuerta15 = Me.es8.Text
                                        Case "9"
                                            estadoPuerta15 = Me.es9.Text
                                        Case "10"
                                            estadoPuerta15 = Me.es10.Text
                                        Case "11"
                                            estadoPuerta15 = Me.es11.Text
                                        Case "12"
                                            estadoPuerta15 = es12.Text
                                        Case "13"
                                            estadoPuerta15 = Me.es13.Text
                                        Case "14"
                                            estadoPuerta15 = Me.es14.Text
                                        Case "15"
                                            estadoPuerta15 = Me.es15.Text
                                        Case Else

                                    End Select
                                    ' es15 "S" passes "F" and "E" passes "D" for id_usu_term3.
                                    Select Case estadoPuerta15

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term3, "D")

                                    End Select
                                End If
                            Else
                                TextCaption3 = "Puerta Bloqueada,   " & nom_usu_term3
                            End If
                            Exit Do

                        ' Unknown door text: no relay, no ventcontrol update and no antipassback
                        ' change. puerta3 keeps its unmatched value, so the accesos row and
                        ' screens report the door as it was given.
                        Case Else
                            ' Padded to 20 characters like the other labels, so Resultado receives
                            ' just "Puerta Erronea,".
                            TextCaption3 = "Puerta Erronea,     " & nom_usu_term3
                            Exit Do
                    End Select
                Loop

                ' A single timestamp feeds both fecha and hora, so the two columns describe the
                ' same instant. The status text, the balloon and fecha_mostrar call Now again and
                ' can be slightly later.
                Dim ahora As Date = Now
                ' Date part only, as text in the yyyy/MM/dd pattern. In .NET custom date formats
                ' the slash is the current culture's date separator, so the stored text follows
                ' the machine's regional settings.
                Dim fecha As String = Format(ahora.Date, "yyyy/MM/dd")
                ' The first 20 characters of the caption, which is exactly the padded outcome
                ' label. The user name that follows it is stored separately in usuario.
                Dim resultado_acceso As String = Mid(TextCaption3, 1, 20)

                ' Open on a connection that is already open throws, so the connection is closed
                ' first. The access row is written synchronously on the UI thread before any
                ' status text changes. A database failure here only
                ' becomes a notification.
                If dbCon Is Nothing = False Then dbCon.Close()
                Try
                    dbCon.Open()
                    Dim comd As New MySqlCommand
                    comd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    ' If(x, "") turns Nothing into an empty string, so the insert never binds a
                    ' null for code, name, door or result; an empty value is stored instead.
                    comd.Parameters.AddWithValue("@codusuario", If(id_usu_term3, ""))
                    comd.Parameters.AddWithValue("@usuario", If(nom_usu_term3, ""))
                    comd.Parameters.AddWithValue("@fecha", fecha)
                    ' TimeSpan.ToString gives hh:mm:ss, followed by a seven-digit fraction when
                    ' the fraction is non-zero, for example "09:05:03.1234567".
                    comd.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                    ' In the grant branch puerta3 already holds the resolved door, so an event
                    ' that came in with "0" is logged as "3".
                    comd.Parameters.AddWithValue("@puerta", If(puerta3, ""))
                    comd.Parameters.AddWithValue("@resultado", If(resultado_acceso, ""))
                    comd.CommandType = CommandType.Text
                    comd.Connection = dbCon
                    comd.ExecuteNonQuery()
                Catch ex As Exception
                    ' The error text goes to insertar_notificacion with "0", and the method
                    ' carries on to the status bar and display. A failed insert still shows the
                    ' outcome on screen.
                    insertar_notificacion("Error " & ex.ToString, "0")
                End Try
                ' Closing after the Try leaves dbCon closed for its next user, whether or not the
                ' insert succeeded.
                dbCon.Close()

                ' The status text uses the full caption, name included, and Now converted by VB's
                ' default date-to-string conversion.
                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta3 & " por " & nom_usu_term3 & " a las " & Now & ", resultado: " & TextCaption3
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta3 & " por " & nom_usu_term3 & " a las " & Now & ", resultado: " & TextCaption3
                ' The balloon is shown unless no_globos is exactly "1". Its title and text are set
                ' either way, so they always describe the latest access.
                If My.Settings.no_globos = "1" Then Else NotifyIcon1.ShowBalloonTip(10)
            ' Denial: no door lookup, no relay and no antipassback change. puerta3 is not
            ' rewritten here, so an event with door "0" is logged and shown as door 0, unlike the
            ' grant path.
            Case "0,1,2,no"
                ' Padded to 20 characters, so accesos.Resultado gets "ACCESO DENEGADO," followed
                ' by four spaces.
                TextCaption3 = "ACCESO DENEGADO,    " & nom_usu_term3

                Dim ahora As Date = Now
                Dim fecha As String = Format(ahora.Date, "yyyy/MM/dd")
                Dim resultado_acceso As String = Mid(TextCaption3, 1, 20)

                ' This insert repeats the grant path's statement and parameters, so a change to
                ' the accesos columns must be made in both places.
                If dbCon Is Nothing = False Then dbCon.Close()
                Try
                    dbCon.Open()
                    Dim comd As New MySqlCommand
                    comd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    comd.Parameters.AddWithValue("@codusuario", If(id_usu_term3, ""))
                    comd.Parameters.AddWithValue("@usuario", If(nom_usu_term3, ""))
                    comd.Parameters.AddWithValue("@fecha", fecha)
                    comd.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                    ' puerta3 is logged exactly as the caller set it, because the denial path
                    ' never passes through the door loop.
                    comd.Parameters.AddWithValue("@puerta", If(puerta3, ""))
                    comd.Parameters.AddWithValue("@resultado", If(resultado_acceso, ""))
                    comd.CommandType = CommandType.Text
                    comd.Connection = dbCon
                    comd.ExecuteNonQuery()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                End Try
                dbCon.Close()

                ' Same status text and balloon as the grant path; here the result is always the
                ' denial label followed by the name.
                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta3 & " por " & nom_usu_term3 & " a las " & Now & ", resultado: " & TextCaption3
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta3 & " por " & nom_usu_term3 & " a las " & Now & ", resultado: " & TextCaption3
                If My.Settings.no_globos = "1" Then Else NotifyIcon1.ShowBalloonTip(10)
        End Select

        ' Set to 10 on every path that reaches this line, grant or not; only the "0,0,2,1" early
        ' return leaves it untouched.
        tTOutFinMis = 10

        ' A name is shown when present; otherwise cod_acc_term_3 fills the user slot. Because
        ' Nothing equals "" in VB string comparison, an unset name also takes the code path.
        If nom_usu_term3 <> "" Then
            ult_Acceso.usu_e.Text = nom_usu_term3
            ' fecha_E gets Now converted to text with VB's default conversion, at the moment the
            ' screen is filled.
            ult_Acceso.fecha_E.Text = Now
            usu_e.Text = nom_usu_term3
            ' desc3.Text is used here as the terminal text, and again below for term_mostrar.
            ult_Acceso.t_e.Text = desc3.Text
            ' With a door set the type shown is "Acceso", as tipo_mostrar gets below.
            ult_Acceso.tipo_e.Text = If(puerta3 <> "0" And puerta3 <> 0, "Acceso", tipo3)
            ' Same best-effort photo load as in the door blocks, aimed at ult_Acceso.foto_e. With
            ' no_Foto "1" the previous photo stays.
            Try
                If My.Settings.no_Foto = "1" Then
                Else
                    Bytes_imagen(imagen_u_t_3, "imagen", ult_Acceso.foto_e)
                End If
            Catch
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else
            ' Without a name only the user slot changes. fecha_E, t_e, tipo_e and foto_e keep the
            ' previous event's values.
            ult_Acceso.usu_e.Text = cod_acc_term_3
            usu_e.Text = cod_acc_term_3
        End If

        ' VB's And is not short-circuit, so puerta3 is always compared both with the text "0" and
        ' with the number 0. Only an event with a door gets the "Puerta Nº" prefix.
        If puerta3 <> "0" And puerta3 <> 0 Then
            If TextCaption3 <> "" Then
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta3 & " resultado: " & TextCaption3
            Else
                ' Fallback when a door is set but no case produced a caption. For example, a menu
                ' state that matches no case but has puerta3 "2" shows "Puerta Nº 2 resultado:
                ' ACCESO DENEGADO".
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta3 & " resultado: ACCESO DENEGADO"
            End If
        Else
            ult_Acceso.datos_e.Text = TextCaption3
        End If
        ' Called after ult_Acceso is filled and before the *_mostrar fields are set. At that
        ' moment ult_Acceso holds this event, while usu_mostrar, datos_mostrar and the other
        ' *_mostrar fields still hold the previous one.
        reubicacion_De_Datos()

        ' usu_mostrar takes the name even when it is empty; unlike ult_Acceso, there is no
        ' fallback to the access code here.
        usu_mostrar = nom_usu_term3
        If puerta3 <> "0" And puerta3 <> 0 Then
            ' tipo3 switches to "Acceso" only here, after ult_Acceso.tipo_e was computed. It is
            ' read again by tipo_mostrar and by the tt3 test in the reset block, and is set back
            ' to "Fichaje" at the end.
            tipo3 = "Acceso"
            If TextCaption3 <> "" Then
                datos_mostrar = "Puerta Nº " & puerta3 & " resultado: " & TextCaption3
            Else
                datos_mostrar = "Puerta Nº " & puerta3 & " resultado: ACCESO DENEGADO"
            End If
        Else
            datos_mostrar = TextCaption3
        End If
        ' CStr(Now) reads the clock again, so fecha_mostrar can differ slightly from the hora
        ' stored in accesos.
        fecha_mostrar = CStr(Now)
        term_mostrar = desc3.Text
        tipo_mostrar = tipo3
        ' imagen_mostrar gets the same imagen_u_t_3 value that the photo loads used.
        imagen_mostrar = imagen_u_t_3

        ' Terminal 3's own display always receives the caption through KBIOMAXctl3, even when a
        ' different controller opened the door. With no caption the display write is skipped.
        If TextCaption3 <> "" Then result = KBIOMAXctl3.WriteDisplay2(TextCaption3, 35, 2)
        ' Returning the menu to "0" here, before the seg_fich3 test, means the next event starts
        ' from the idle state even when seg_fich3 is "1".
        num_menu_term_3 = "0"

        ' seg_fich3 "1" keeps the user id and code for a follow-up event and does not start
        ' Timer4. Any other value, including Nothing, takes the clearing branch.
        If seg_fich3 <> "1" Then
            Timer4.Enabled = True
            num_menu_term_3 = "0"
            cod_acc_term_3 = ""
            ' The id is kept only when tt3 holds "2" and this event was a door access. Clocking
            ' events, incidents, or any other tt3 value replace id_usu_term3 with "----".
            If tt3.Text = "2" And tipo3 = "Acceso" Then
            Else
                ' "----" replaces the id rather than an empty string, so later text built from
                ' id_usu_term3 carries that marker.
                id_usu_term3 = "----"
            End If
        Else
        End If
        ' Final reset on every path that got past the menu Select. The next event starts as a
        ' clocking with no door unless its caller sets tipo3 and puerta3 again.
        tipo3 = "Fichaje"
        ' Returning puerta3 to "0" means a later event with no door again defaults to door 3 in
        ' the grant loop.
        puerta3 = "0"
        ' The notification carries datos_mostrar followed by the caption, with "1" as the second
        ' argument (the insert errors above pass "0"). A door event therefore names its result
        ' twice, for example "Terminal 3 - Puerta Nº 2 resultado: X - X".
        insertar_notificacion("Terminal 3 - " & datos_mostrar & " - " & TextCaption3, "1")
    End Sub

End Class
