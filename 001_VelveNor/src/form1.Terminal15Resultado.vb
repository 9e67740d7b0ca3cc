' Handles a result that has been read for terminal 15. A single method branches on the menu code
' in num_menu_term_15 and reads the user, door and photo values that other code in form1 left in
' the shared *_term15 fields and in puerta15. For a granted door it activates the relay on one of
' fifteen Kbiomaxctl controllers and applies antipassback changes. It logs grants and denials as
' rows in the accesos MySQL table, then fills the status bar, balloon, last-access panels and LED
' display and sends a notification. At the end it resets tipo15 and puerta15, and usually the menu
' code as well, so the caller must fill those fields again before the next call.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices.Marshal
Imports System.Environment
Imports Microsoft.Win32
Imports System.Management

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sUserName is not read anywhere in the body; every input comes from form fields. The exact
    ''' menu code string picks the path. "0,0,2,1" returns at once. The two incidence codes and the
    ''' two clock codes only build a message. "0,1,2,si" opens a door and logs it, and "0,1,2,no"
    ''' logs a denial. Any other code leaves mensaje unset. Every path except the first then runs
    ''' the same display, reset and notification steps at the bottom.
    ''' </summary>
    Private Sub ShowWelcome15(ByVal sUserName As String)
        ' retorno receives the byte returned by each controller call. Each later call overwrites
        ' it, and no line in this method tests it, so a relay or display result does not change
        ' what is logged or shown.
        Dim retorno As Byte

        ' mensaje stays Nothing when the menu code matches no branch. VB compares Nothing as equal
        ' to "", so the later mensaje <> "" checks treat that case exactly like an empty message.
        Dim mensaje As String
        ' fecha holds the date text for the accesos row. It is built from hora, so the date and
        ' time columns come from the same clock reading.
        Dim fecha As String
        ' A new command is created in each logging branch and bound to the shared dbCon connection
        ' just before it runs.
        Dim cmd As MySqlCommand
        ' hora is read once per logged event. Both the date and the time column derive from it, so
        ' the two columns cannot fall on opposite sides of midnight.
        Dim hora As Date
        Dim accesoEnviado As String

        ' The menu code is copied once. Every comparison below then sees the same value, even
        ' though num_menu_term_15 may be reset to "0" near the end of this method.
        accesoEnviado = num_menu_term_15


        'SI ES ACCESO

        If accesoEnviado = "0,0,2,1" Then

            ' Returning here skips the whole tail. Nothing is displayed or logged, and
            ' num_menu_term_15, tipo15, puerta15 and the id keep their current values for the next
            ' call.
            Exit Sub

            'SI ES INCIDENCIA
        ElseIf accesoEnviado = "0,0,2,1,1" Then
            ' The incidence message is the status text, " Inci N", the incident number, a colon
            ' and the user name. For example, status X, incident 7 and user U give "X Inci N7: U".
            ' This path writes no accesos row.
            mensaje = estinciden_term15 & " Inci N" & inci_term15 & ": " & nom_usu_term15


        ElseIf accesoEnviado = "0,0b,2,1,1" Then
            ' Same layout as the previous branch, with " N" instead of " Inci N". The only
            ' difference between the two codes is the "0b" in the second position.
            mensaje = estinciden_term15 & " N" & inci_term15 & ": " & nom_usu_term15


        ElseIf accesoEnviado = "0,2,1" Then
            ' The clock message joins the time text, the state text and the name as "time state:
            ' name". This branch leaves seg_fich15 as it is, so whether the reset block at the end
            ' runs depends on its earlier value.
            mensaje = tiempo_fichaje_term15 & " " & Estado15 & ": " & nom_usu_term15

        ElseIf accesoEnviado = "0,2,2,2,si" Then
            ' Same message layout as the plain clock code. The difference is the seg_fich15
            ' assignment that follows.
            mensaje = tiempo_fichaje_term15 & " " & Estado15 & ": " & nom_usu_term15
            ' Setting "0" makes the seg_fich15 <> "1" test near the end pass. Timer21 is then
            ' enabled and the menu code goes back to "0" for this code.
            seg_fich15 = "0"

        ElseIf accesoEnviado = "0,1,2,si" Then

            ' When no door was recorded (puerta15 is "0"), door 15 is used. The body runs at most
            ' once, because the new value ends the loop. Any other value is kept as it is, even an
            ' out-of-range one, and that value decides the Select below.
            While puerta15 = "0"

                puerta15 = "15"
            End While

            ' Each Case handles one door number sent as text. A door reads its settings from the
            ' form controls with its own suffix (estinipN, ippN, rpN, esN) and uses its own slot
            ' in ventcontrol (TimerN, usuN, imgN). Values outside "1" to "15" fall to Case Else.
            Select Case puerta15

                ' Door 1. Its open time is read from segaper with no suffix, while doors 2 to 15
                ' read segaper2 to segaper15.
                Case "1"
                    ' estinip1 holding exactly "1" blocks the door. Nothing is shown in
                    ' ventcontrol, no relay is driven and no antipassback change is made; only the
                    ' blocked message is produced. Any other text, including an empty one, lets
                    ' the opening go ahead.
                    If estinip1.Text <> "1" Then
                        ' Timer1 on ventcontrol is enabled for door 1's slot. The slot then
                        ' receives the user's name and photo below.
                        ventcontrol.Timer1.Enabled = True

                        ' The name is placed before the photo load. A photo failure therefore
                        ' still leaves the slot showing who opened the door.
                        ventcontrol.usu1.Text = nom_usu_term15
                        ' The Try guards only the photo load. If Bytes_imagen throws, the slot's
                        ' image is cleared, so an earlier user's photo is not left beside this
                        ' name, and the grant carries on.
                        Try

                            ' When no_Foto is "1", the photo load is skipped entirely. Nothing
                            ' clears img1 on that path, so the slot keeps whatever image it
                            ' already had.
                            If My.Settings.no_Foto <> "1" Then

                                ' Bytes_imagen receives the user's image data from imagen_u_t_15,
                                ' the literal "imagen" and the image control to fill.
                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img1)
                            End If

                        Catch ex As Exception
                            ventcontrol.img1.Image = Nothing
                        End Try
                        ' The grant text before the name, "Apertura Concedida, ", is exactly 20
                        ' characters long. The 20-character cut made before logging therefore
                        ' stores the status without the name.
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' ipp1 chooses which of the fifteen controllers drives door 1's relay. The
                        ' Ifs are all tested independently, but because their values differ at
                        ' most one matches. If ipp1 holds none of "1" to "15", no relay call is
                        ' made, while mensaje still holds the grant text.
                        If ipp1.Text = "1" Then
                            ' rpN is one-based in the form and is passed to ActivateRelay minus
                            ' one, and the open time is multiplied by ten. For example, rp1 "2"
                            ' and segaper "3" give ActivateRelay(1, 30). Val returns 0 for empty
                            ' or non-numeric text, so an empty rp1 passes -1.
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "2" Then
                            ' The call is the same on the second controller. Across these fifteen
                            ' blocks only the controller object changes; the relay and time
                            ' arguments always come from door 1's fields.
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        If ipp1.Text = "15" Then
                            ' The last block maps ipp1 "15" to Kbiomaxctl15, which is also the
                            ' controller that receives the LED message at the end of this method.
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        ' Antipassback runs only when act_antipassback is exactly "1", and only
                        ' after a granted opening. Blocked and wrong-door results never reach this
                        ' code.
                        If My.Settings.act_antipassback = "1" Then
                            ' No initial value is given. If puerta15 matched none of the cases,
                            ' this variable would stay Nothing, and the Select on it would then
                            ' match neither "S" nor "E".
                            Dim estadoPuerta1 As String
                            ' Inside Case "1", puerta15 is always "1", so this inner Select always
                            ' takes es1. Its other fourteen cases cannot be reached from here.
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta1 = es1.Text
                                Case "2"
                                    estadoPuerta1 = es2.Text
                                Case "3"
                                    estadoPuerta1 = es3.Text
                                Case "4"
                                    estadoPuerta1 = es4.Text
                                Case "5"
                                    estadoPuerta1 = es5.Text
                                Case "6"
                                    estadoPuerta1 = es6.Text
                                Case "7"
                                    estadoPuerta1 = es7.Text
                                Case "8"
                                    estadoPuerta1 = es8.Text
                                Case "9"
                                    estadoPuerta1 = es9.Text
                                Case "10"
                                    estadoPuerta1 = es10.Text
                                Case "11"
                                    estadoPuerta1 = es11.Text
                                Case "12"
                                    estadoPuerta1 = es12.Text
                                Case "13"
                                    estadoPuerta1 = es13.Text
                                Case "14"
                                    estadoPuerta1 = es14.Text
                                Case "15"
                                    estadoPuerta1 = es15.Text

                            End Select
                            ' The state change depends on the door's es value: "S" passes "F" and
                            ' "E" passes "D", both for the user id in id_usu_term15. Any other
                            ' text, including an empty one or a lower-case letter, makes no
                            ' change.
                            Select Case estadoPuerta1
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If


                    Else
                        ' The blocked text is padded to exactly 20 characters. As with the grant,
                        ' the logged Resultado therefore holds only the status and not the user
                        ' name.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 2 repeats door 1 with the suffix-2 controls: estinip2, Timer2, usu2, img2,
                ' ipp2, rp2, segaper2 and es2.
                Case "2"

                    ' The comparison is on exact text. Only "1" blocks door 2; " 1" or "01" would
                    ' let the opening go ahead.
                    If estinip2.Text <> "1" Then
                        ventcontrol.Timer2.Enabled = True
                        ventcontrol.usu2.Text = nom_usu_term15

                        ' A failure while loading the photo clears img2 and does not stop the
                        ' grant, so the relay call below still runs.
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img2)
                            End If

                        Catch ex As Exception
                            ventcontrol.img2.Image = Nothing
                        End Try
                        ' The grant message is set before the relay is driven. It is the same
                        ' whether or not ipp2 names a controller.
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example for door 2: ipp2 "7", rp2 "1" and segaper2 "5" reach only the
                        ' Kbiomaxctl7 block and call ActivateRelay(0, 50).
                        If ipp2.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        If ipp2.Text = "15" Then
                            ' As for every door, the fifteenth block targets Kbiomaxctl15. Any
                            ' ipp2 value outside "1" to "15" skips all fifteen blocks.
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If

                        ' Door 2's antipassback change uses the es2 reading, because the inner
                        ' Select keys on puerta15, which is "2" throughout this case.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta2 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta2 = es1.Text
                                Case "2"
                                    estadoPuerta2 = es2.Text
                                Case "3"
                                    estadoPuerta2 = es3.Text
                                Case "4"
                                    estadoPuerta2 = es4.Text
                                Case "5"
                                    estadoPuerta2 = es5.Text
                                Case "6"
                                    estadoPuerta2 = es6.Text
                                Case "7"
                                    estadoPuerta2 = es7.Text
                                Case "8"
                                    estadoPuerta2 = es8.Text
                                Case "9"
                                    estadoPuerta2 = es9.Text
                                Case "10"
                                    estadoPuerta2 = es10.Text
                                Case "11"
                                    estadoPuerta2 = es11.Text
                                Case "12"
                                    estadoPuerta2 = es12.Text
                                Case "13"
                                    estadoPuerta2 = es13.Text
                                Case "14"
                                    estadoPuerta2 = es14.Text
                                Case "15"
                                    estadoPuerta2 = es15.Text

                            End Select
                            ' Example: es2 "E" calls CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK with
                            ' id_usu_term15 and "D", and es2 "S" passes "F". The call is made
                            ' after the relay, so the relay is driven before the state changes.
                            Select Case estadoPuerta2
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' A blocked door 2 leaves ventcontrol's slot 2, its timer and the user's
                        ' antipassback state unchanged.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If


                ' Door 3, with the controls suffixed 3. As in every door case, the steps run in a
                ' fixed order: slot and photo, message, relay, then antipassback.
                Case "3"

                    ' estinip3 "1" makes door 3 refuse the opening. Any other value grants it.
                    If estinip3.Text <> "1" Then
                        ventcontrol.Timer3.Enabled = True
                        ventcontrol.usu3.Text = nom_usu_term15
                        ' If the photo load fails, img3 is cleared so that no earlier user's
                        ' picture sits next to this user's name in slot 3.
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img3)
                            End If

                        Catch ex As Exception
                            ventcontrol.img3.Image = Nothing

                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Relay example: rp3 "4" becomes relay 3. For segaper3 "2.5", Val gives
                        ' 2.5, times ten is 25, and 25 is passed as the time. Val always reads "."
                        ' as the decimal point, whatever the culture.
                        If ipp3.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        If ipp3.Text = "15" Then
                            ' ipp3 "15" selects Kbiomaxctl15. Only one block can match, because
                            ' each tests a different exact string.
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If

                        ' If act_antipassback is anything other than "1", including empty, a grant
                        ' on door 3 leaves the user's state untouched.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta3 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta3 = es1.Text
                                Case "2"
                                    estadoPuerta3 = es2.Text
                                Case "3"
                                    estadoPuerta3 = es3.Text
                                Case "4"
                                    estadoPuerta3 = es4.Text
                                Case "5"
                                    estadoPuerta3 = es5.Text
                                Case "6"
                                    estadoPuerta3 = es6.Text
                                Case "7"
                                    estadoPuerta3 = es7.Text
                                Case "8"
                                    estadoPuerta3 = es8.Text
                                Case "9"
                                    estadoPuerta3 = es9.Text
                                Case "10"
                                    estadoPuerta3 = es10.Text
                                Case "11"
                                    estadoPuerta3 = es11.Text
                                Case "12"
                                    estadoPuerta3 = es12.Text
                                Case "13"
                                    estadoPuerta3 = es13.Text
                                Case "14"
                                    estadoPuerta3 = es14.Text
                                Case "15"
                                    estadoPuerta3 = es15.Text

                            End Select
                            ' Only the exact upper-case letters match, so "s" or "e" in es3 make
                            ' no state change.
                            Select Case estadoPuerta3
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' A blocked door 3 still produces a logged row, because logging happens
                        ' after the Select whatever the case result.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 4 uses estinip4, Timer4, usu4, img4, ipp4, rp4, segaper4 and es4.
                Case "4"

                    ' estinip4 equal to "1" blocks door 4 before anything in ventcontrol is
                    ' touched.
                    If estinip4.Text <> "1" Then
                        ventcontrol.Timer4.Enabled = True
                        ventcontrol.usu4.Text = nom_usu_term15
                        Try

                            ' The no_Foto test is repeated inside each door case. Here it decides
                            ' whether img4 is refreshed.
                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img4)
                            End If

                        Catch ex As Exception
                            ventcontrol.img4.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' ipp4 names the controller by number as text. "04" or " 4" match no
                        ' block, so no relay would be driven for door 4.
                        If ipp4.Text = "1" Then
                            ' With ipp4 "1", rp4 "3" and segaper4 "1", controller 1 gets
                            ' ActivateRelay(2, 10).
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        If ipp4.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If

                        ' Door 4's antipassback step runs only on a grant and only when the
                        ' setting is "1".
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta4 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta4 = es1.Text
                                Case "2"
                                    estadoPuerta4 = es2.Text
                                Case "3"
                                    estadoPuerta4 = es3.Text
                                Case "4"
                                    estadoPuerta4 = es4.Text
                                Case "5"
                                    estadoPuerta4 = es5.Text
                                Case "6"
                                    estadoPuerta4 = es6.Text
                                Case "7"
                                    estadoPuerta4 = es7.Text
                                Case "8"
                                    estadoPuerta4 = es8.Text
                                Case "9"
                                    estadoPuerta4 = es9.Text
                                Case "10"
                                    estadoPuerta4 = es10.Text
                                Case "11"
                                    estadoPuerta4 = es11.Text
                                Case "12"
                                    estadoPuerta4 = es12.Text
                                Case "13"
                                    estadoPuerta4 = es13.Text
                                Case "14"
                                    estadoPuerta4 = es14.Text
                                Case "15"
                                    estadoPuerta4 = es15.Text

                            End Select
                            ' es4 "S" or "E" triggers the state call. A value of "S" passes "F"
                            ' and a value of "E" passes "D".
                            Select Case estadoPuerta4
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' Door 4 blocked: only this message and the shared logging and display
                        ' below take effect.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 5 follows the same steps with the suffix-5 controls and ventcontrol's
                ' Timer5, usu5 and img5.
                Case "5"

                    ' estinip5 "1" blocks door 5. An empty estinip5 does not block.
                    If estinip5.Text <> "1" Then
                        ventcontrol.Timer5.Enabled = True
                        ventcontrol.usu5.Text = nom_usu_term15
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img5)
                            End If

                        Catch ex As Exception
                            ' A failed photo load clears img5 and the grant continues with the
                            ' message and relay.
                            ventcontrol.img5.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example: ipp5 "9", rp5 "2" and segaper5 "6" reach only the Kbiomaxctl9
                        ' block and call ActivateRelay(1, 60).
                        If ipp5.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        If ipp5.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If

                        ' Door 5's antipassback step uses es5, because puerta15 is "5" throughout
                        ' this case.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta5 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta5 = es1.Text
                                Case "2"
                                    estadoPuerta5 = es2.Text
                                Case "3"
                                    estadoPuerta5 = es3.Text
                                Case "4"
                                    estadoPuerta5 = es4.Text
                                Case "5"
                                    estadoPuerta5 = es5.Text
                                Case "6"
                                    estadoPuerta5 = es6.Text
                                Case "7"
                                    estadoPuerta5 = es7.Text
                                Case "8"
                                    estadoPuerta5 = es8.Text
                                Case "9"
                                    estadoPuerta5 = es9.Text
                                Case "10"
                                    estadoPuerta5 = es10.Text
                                Case "11"
                                    estadoPuerta5 = es11.Text
                                Case "12"
                                    estadoPuerta5 = es12.Text
                                Case "13"
                                    estadoPuerta5 = es13.Text
                                Case "14"
                                    estadoPuerta5 = es14.Text
                                Case "15"
                                    estadoPuerta5 = es15.Text

                            End Select
                            ' es5 holding anything other than "S" or "E" skips the state call for
                            ' this user.
                            Select Case estadoPuerta5
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' The blocked message is the same padded 20-character text as for every
                        ' other door.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 6, with the controls suffixed 6 and ventcontrol's slot 6.
                Case "6"

                    ' Door 6 is blocked only when estinip6 is exactly "1".
                    If estinip6.Text <> "1" Then
                        ventcontrol.Timer6.Enabled = True
                        ventcontrol.usu6.Text = nom_usu_term15
                        ' The photo step for door 6 cannot stop the grant; its failure only clears
                        ' img6.
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img6)
                            End If

                        Catch ex As Exception
                            ventcontrol.img6.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example: ipp6 "12", rp6 "3" and segaper6 "4" reach only the Kbiomaxctl12
                        ' block and call ActivateRelay(2, 40).
                        If ipp6.Text = "1" Then
                            ' rp6 "0" or empty would pass -1 as the relay, because Val gives 0 and
                            ' one is subtracted.
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        If ipp6.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If

                        ' Antipassback for door 6 is read from es6.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta6 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta6 = es1.Text
                                Case "2"
                                    estadoPuerta6 = es2.Text
                                Case "3"
                                    estadoPuerta6 = es3.Text
                                Case "4"
                                    estadoPuerta6 = es4.Text
                                Case "5"
                                    estadoPuerta6 = es5.Text
                                Case "6"
                                    estadoPuerta6 = es6.Text
                                Case "7"
                                    estadoPuerta6 = es7.Text
                                Case "8"
                                    estadoPuerta6 = es8.Text
                                Case "9"
                                    estadoPuerta6 = es9.Text
                                Case "10"
                                    estadoPuerta6 = es10.Text
                                Case "11"
                                    estadoPuerta6 = es11.Text
                                Case "12"
                                    estadoPuerta6 = es12.Text
                                Case "13"
                                    estadoPuerta6 = es13.Text
                                Case "14"
                                    estadoPuerta6 = es14.Text
                                Case "15"
                                    estadoPuerta6 = es15.Text

                            End Select
                            ' For door 6, "S" gives "F" and "E" gives "D". Other values leave the
                            ' state as it is.
                            Select Case estadoPuerta6
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' Door 6 blocked: no relay call, no slot update, no state change.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 7 uses estinip7, Timer7, usu7, img7, ipp7, rp7, segaper7 and es7.
                Case "7"

                    ' estinip7 "1" blocks door 7.
                    If estinip7.Text <> "1" Then
                        ventcontrol.Timer7.Enabled = True
                        ventcontrol.usu7.Text = nom_usu_term15
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img7)
                            End If

                        Catch ex As Exception
                            ' img7 is cleared when the photo cannot be loaded, so the slot shows
                            ' no stale face.
                            ventcontrol.img7.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example: ipp7 "3", rp7 "2" and segaper7 "10" reach only the Kbiomaxctl3
                        ' block and call ActivateRelay(1, 100).
                        If ipp7.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        If ipp7.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If

                        ' Door 7's state change uses es7 and runs only when act_antipassback is
                        ' "1".
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta7 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta7 = es1.Text
                                Case "2"
                                    estadoPuerta7 = es2.Text
                                Case "3"
                                    estadoPuerta7 = es3.Text
                                Case "4"
                                    estadoPuerta7 = es4.Text
                                Case "5"
                                    estadoPuerta7 = es5.Text
                                Case "6"
                                    estadoPuerta7 = es6.Text
                                Case "7"
                                    estadoPuerta7 = es7.Text
                                Case "8"
                                    estadoPuerta7 = es8.Text
                                Case "9"
                                    estadoPuerta7 = es9.Text
                                Case "10"
                                    estadoPuerta7 = es10.Text
                                Case "11"
                                    estadoPuerta7 = es11.Text
                                Case "12"
                                    estadoPuerta7 = es12.Text
                                Case "13"
                                    estadoPuerta7 = es13.Text
                                Case "14"
                                    estadoPuerta7 = es14.Text
                                Case "15"
                                    estadoPuerta7 = es15.Text

                            End Select
                            ' The call is made once at most, because "S" and "E" are separate
                            ' cases.
                            Select Case estadoPuerta7
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' Door 7 blocked: the padded message is logged without the name.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 8, with the controls suffixed 8.
                Case "8"

                    ' estinip8 "1" blocks door 8.
                    If estinip8.Text <> "1" Then
                        ventcontrol.Timer8.Enabled = True
                        ventcontrol.usu8.Text = nom_usu_term15
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img8)
                            End If

                        Catch ex As Exception
                            ' A failed photo load for door 8 clears img8.
                            ventcontrol.img8.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example: ipp8 "8", rp8 "1" and segaper8 "2" reach only the Kbiomaxctl8
                        ' block and call ActivateRelay(0, 20).
                        If ipp8.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        If ipp8.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If

                        ' es8 supplies door 8's reading for antipassback.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta8 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta8 = es1.Text
                                Case "2"
                                    estadoPuerta8 = es2.Text
                                Case "3"
                                    estadoPuerta8 = es3.Text
                                Case "4"
                                    estadoPuerta8 = es4.Text
                                Case "5"
                                    estadoPuerta8 = es5.Text
                                Case "6"
                                    estadoPuerta8 = es6.Text
                                Case "7"
                                    estadoPuerta8 = es7.Text
                                Case "8"
                                    estadoPuerta8 = es8.Text
                                Case "9"
                                    estadoPuerta8 = es9.Text
                                Case "10"
                                    estadoPuerta8 = es10.Text
                                Case "11"
                                    estadoPuerta8 = es11.Text
                                Case "12"
                                    estadoPuerta8 = es12.Text
                                Case "13"
                                    estadoPuerta8 = es13.Text
                                Case "14"
                                    estadoPuerta8 = es14.Text
                                Case "15"
                                    estadoPuerta8 = es15.Text

                            End Select
                            ' "S" on door 8 passes "F", and "E" passes "D".
                            Select Case estadoPuerta8
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' Door 8 blocked: ventcontrol's slot 8 is left as it was.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 9 uses estinip9, Timer9, usu9, img9, ipp9, rp9, segaper9 and es9.
                Case "9"

                    ' estinip9 "1" refuses door 9.
                    If estinip9.Text <> "1" Then
                        ventcontrol.Timer9.Enabled = True
                        ventcontrol.usu9.Text = nom_usu_term15
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img9)
                            End If

                        Catch ex As Exception
                            ' img9 is cleared if the photo cannot be loaded.
                            ventcontrol.img9.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example: ipp9 "14", rp9 "2" and segaper9 "3" reach only the Kbiomaxctl14
                        ' block and call ActivateRelay(1, 30).
                        If ipp9.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        If ipp9.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If

                        ' es9 is the reading used when door 9's antipassback runs.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta9 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta9 = es1.Text
                                Case "2"
                                    estadoPuerta9 = es2.Text
                                Case "3"
                                    estadoPuerta9 = es3.Text
                                Case "4"
                                    estadoPuerta9 = es4.Text
                                Case "5"
                                    estadoPuerta9 = es5.Text
                                Case "6"
                                    estadoPuerta9 = es6.Text
                                Case "7"
                                    estadoPuerta9 = es7.Text
                                Case "8"
                                    estadoPuerta9 = es8.Text
                                Case "9"
                                    estadoPuerta9 = es9.Text
                                Case "10"
                                    estadoPuerta9 = es10.Text
                                Case "11"
                                    estadoPuerta9 = es11.Text
                                Case "12"
                                    estadoPuerta9 = es12.Text
                                Case "13"
                                    estadoPuerta9 = es13.Text
                                Case "14"
                                    estadoPuerta9 = es14.Text
                                Case "15"
                                    estadoPuerta9 = es15.Text

                            End Select
                            ' Only exact "S" or "E" in es9 changes the user's state.
                            Select Case estadoPuerta9
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' Door 9 blocked: no relay and no state change.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 10, with the controls suffixed 10.
                Case "10"

                    ' estinip10 "1" blocks door 10.
                    If estinip10.Text <> "1" Then
                        ventcontrol.Timer10.Enabled = True
                        ventcontrol.usu10.Text = nom_usu_term15
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img10)
                            End If

                        Catch ex As Exception
                            ' Clearing img10 on a photo error keeps slot 10 consistent with the
                            ' name just written.
                            ventcontrol.img10.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example: ipp10 "10", rp10 "4" and segaper10 "1" reach only the
                        ' Kbiomaxctl10 block and call ActivateRelay(3, 10).
                        If ipp10.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        If ipp10.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If

                        ' Door 10's antipassback uses es10.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta10 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta10 = es1.Text
                                Case "2"
                                    estadoPuerta10 = es2.Text
                                Case "3"
                                    estadoPuerta10 = es3.Text
                                Case "4"
                                    estadoPuerta10 = es4.Text
                                Case "5"
                                    estadoPuerta10 = es5.Text
                                Case "6"
                                    estadoPuerta10 = es6.Text
                                Case "7"
                                    estadoPuerta10 = es7.Text
                                Case "8"
                                    estadoPuerta10 = es8.Text
                                Case "9"
                                    estadoPuerta10 = es9.Text
                                Case "10"
                                    estadoPuerta10 = es10.Text
                                Case "11"
                                    estadoPuerta10 = es11.Text
                                Case "12"
                                    estadoPuerta10 = es12.Text
                                Case "13"
                                    estadoPuerta10 = es13.Text
                                Case "14"
                                    estadoPuerta10 = es14.Text
                                Case "15"
                                    estadoPuerta10 = es15.Text

                            End Select
                            ' For es10, "S" passes "F" and "E" passes "D".
                            Select Case estadoPuerta10
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' Door 10 blocked: only the message and the shared tail take effect.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 11 uses estinip11, Timer11, usu11, img11, ipp11, rp11, segaper11 and es11.
                Case "11"

                    ' estinip11 "1" blocks door 11.
                    If estinip11.Text <> "1" Then
                        ventcontrol.Timer11.Enabled = True
                        ventcontrol.usu11.Text = nom_usu_term15
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img11)
                            End If

                        Catch ex As Exception
                            ' img11 is cleared if Bytes_imagen throws.
                            ventcontrol.img11.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example: ipp11 "2", rp11 "1" and segaper11 "8" reach only the
                        ' Kbiomaxctl2 block and call ActivateRelay(0, 80).
                        If ipp11.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        If ipp11.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If

                        ' es11 is read for door 11's antipassback change.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta11 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta11 = es1.Text
                                Case "2"
                                    estadoPuerta11 = es2.Text
                                Case "3"
                                    estadoPuerta11 = es3.Text
                                Case "4"
                                    estadoPuerta11 = es4.Text
                                Case "5"
                                    estadoPuerta11 = es5.Text
                                Case "6"
                                    estadoPuerta11 = es6.Text
                                Case "7"
                                    estadoPuerta11 = es7.Text
                                Case "8"
                                    estadoPuerta11 = es8.Text
                                Case "9"
                                    estadoPuerta11 = es9.Text
                                Case "10"
                                    estadoPuerta11 = es10.Text
                                Case "11"
                                    estadoPuerta11 = es11.Text
                                Case "12"
                                    estadoPuerta11 = es12.Text
                                Case "13"
                                    estadoPuerta11 = es13.Text
                                Case "14"
                                    estadoPuerta11 = es14.Text
                                Case "15"
                                    estadoPuerta11 = es15.Text

                            End Select
                            ' Values other than "S" or "E" in es11 leave the user's state as it
                            ' is.
                            Select Case estadoPuerta11
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' Door 11 blocked: no ventcontrol update.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 12, with the controls suffixed 12.
                Case "12"

                    ' estinip12 "1" blocks door 12.
                    If estinip12.Text <> "1" Then
                        ventcontrol.Timer12.Enabled = True
                        ventcontrol.usu12.Text = nom_usu_term15
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img12)
                            End If

                        Catch ex As Exception
                            ' A photo error for door 12 leaves img12 empty.
                            ventcontrol.img12.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example: ipp12 "5", rp12 "2" and segaper12 "2" reach only the
                        ' Kbiomaxctl5 block and call ActivateRelay(1, 20).
                        If ipp12.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        If ipp12.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If

                        ' Door 12's antipassback reads es12.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta12 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta12 = es1.Text
                                Case "2"
                                    estadoPuerta12 = es2.Text
                                Case "3"
                                    estadoPuerta12 = es3.Text
                                Case "4"
                                    estadoPuerta12 = es4.Text
                                Case "5"
                                    estadoPuerta12 = es5.Text
                                Case "6"
                                    estadoPuerta12 = es6.Text
                                Case "7"
                                    estadoPuerta12 = es7.Text
                                Case "8"
                                    estadoPuerta12 = es8.Text
                                Case "9"
                                    estadoPuerta12 = es9.Text
                                Case "10"
                                    estadoPuerta12 = es10.Text
                                Case "11"
                                    estadoPuerta12 = es11.Text
                                Case "12"
                                    estadoPuerta12 = es12.Text
                                Case "13"
                                    estadoPuerta12 = es13.Text
                                Case "14"
                                    estadoPuerta12 = es14.Text
                                Case "15"
                                    estadoPuerta12 = es15.Text

                            End Select
                            ' es12 "S" passes "F" and es12 "E" passes "D".
                            Select Case estadoPuerta12
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' Door 12 blocked: no relay call.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 13 uses estinip13, Timer13, usu13, img13, ipp13, rp13, segaper13 and es13.
                Case "13"

                    ' estinip13 "1" blocks door 13.
                    If estinip13.Text <> "1" Then
                        ventcontrol.Timer13.Enabled = True
                        ventcontrol.usu13.Text = nom_usu_term15
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img13)
                            End If

                        Catch ex As Exception
                            ' img13 is cleared on a photo error.
                            ventcontrol.img13.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example: ipp13 "13", rp13 "1" and segaper13 "5" reach only the
                        ' Kbiomaxctl13 block and call ActivateRelay(0, 50).
                        If ipp13.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        If ipp13.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If

                        ' es13 is read for door 13's antipassback change.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta13 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta13 = es1.Text
                                Case "2"
                                    estadoPuerta13 = es2.Text
                                Case "3"
                                    estadoPuerta13 = es3.Text
                                Case "4"
                                    estadoPuerta13 = es4.Text
                                Case "5"
                                    estadoPuerta13 = es5.Text
                                Case "6"
                                    estadoPuerta13 = es6.Text
                                Case "7"
                                    estadoPuerta13 = es7.Text
                                Case "8"
                                    estadoPuerta13 = es8.Text
                                Case "9"
                                    estadoPuerta13 = es9.Text
                                Case "10"
                                    estadoPuerta13 = es10.Text
                                Case "11"
                                    estadoPuerta13 = es11.Text
                                Case "12"
                                    estadoPuerta13 = es12.Text
                                Case "13"
                                    estadoPuerta13 = es13.Text
                                Case "14"
                                    estadoPuerta13 = es14.Text
                                Case "15"
                                    estadoPuerta13 = es15.Text

                            End Select
                            ' Only exact "S" or "E" in es13 triggers the state call.
                            Select Case estadoPuerta13
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' Door 13 blocked: no state change.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 14, with the controls suffixed 14.
                Case "14"

                    ' estinip14 "1" blocks door 14.
                    If estinip14.Text <> "1" Then
                        ventcontrol.Timer14.Enabled = True
                        ventcontrol.usu14.Text = nom_usu_term15
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img14)
                            End If

                        Catch ex As Exception
                            ' img14 is cleared on a photo error.
                            ventcontrol.img14.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example: ipp14 "6", rp14 "3" and segaper14 "3" reach only the
                        ' Kbiomaxctl6 block and call ActivateRelay(2, 30).
                        If ipp14.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        If ipp14.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If

                        ' Door 14's antipassback reads es14.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta14 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta14 = es1.Text
                                Case "2"
                                    estadoPuerta14 = es2.Text
                                Case "3"
                                    estadoPuerta14 = es3.Text
                                Case "4"
                                    estadoPuerta14 = es4.Text
                                Case "5"
                                    estadoPuerta14 = es5.Text
                                Case "6"
                                    estadoPuerta14 = es6.Text
                                Case "7"
                                    estadoPuerta14 = es7.Text
                                Case "8"
                                    estadoPuerta14 = es8.Text
                                Case "9"
                                    estadoPuerta14 = es9.Text
                                Case "10"
                                    estadoPuerta14 = es10.Text
                                Case "11"
                                    estadoPuerta14 = es11.Text
                                Case "12"
                                    estadoPuerta14 = es12.Text
                                Case "13"
                                    estadoPuerta14 = es13.Text
                                Case "14"
                                    estadoPuerta14 = es14.Text
                                Case "15"
                                    estadoPuerta14 = es15.Text

                            End Select
                            ' es14 "S" passes "F" and es14 "E" passes "D".
                            Select Case estadoPuerta14
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' Door 14 blocked: only the message and the shared tail take effect.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Door 15 is also the door chosen when puerta15 arrived as "0", so a read with no
                ' door recorded ends up here.
                Case "15"

                    ' estinip15 "1" blocks door 15, including the fallback case where no door was
                    ' recorded.
                    If estinip15.Text <> "1" Then
                        'TIEMPO DE AVISO DE VENTANA DE CONTROL
                        ventcontrol.Timer15.Enabled = True
                        ' Slot 15 receives the user name after its timer has been enabled.
                        ventcontrol.usu15.Text = nom_usu_term15
                        Try

                            If My.Settings.no_Foto <> "1" Then

                                Bytes_imagen(imagen_u_t_15, "imagen", ventcontrol.img15)
                            End If

                        Catch ex As Exception
                            ' img15 is cleared if the photo cannot be loaded.
                            ventcontrol.img15.Image = Nothing
                        End Try
                        mensaje = "Apertura Concedida, " & nom_usu_term15


                        ' Example: ipp15 "15", rp15 "2" and segaper15 "4" reach only the
                        ' Kbiomaxctl15 block and call ActivateRelay(1, 40).
                        If ipp15.Text = "1" Then
                            retorno = Kbiomaxctl1.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "2" Then
                            retorno = Kbiomaxctl2.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "3" Then
                            retorno = Kbiomaxctl3.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "4" Then
                            retorno = Kbiomaxctl4.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "5" Then
                            retorno = Kbiomaxctl5.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "6" Then
                            retorno = Kbiomaxctl6.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "7" Then
                            retorno = Kbiomaxctl7.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "8" Then
                            retorno = Kbiomaxctl8.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "9" Then
                            retorno = Kbiomaxctl9.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "10" Then
                            retorno = Kbiomaxctl10.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "11" Then
                            retorno = Kbiomaxctl11.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "12" Then
                            retorno = Kbiomaxctl12.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "13" Then
                            retorno = Kbiomaxctl13.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "14" Then
                            retorno = Kbiomaxctl14.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        If ipp15.Text = "15" Then
                            retorno = Kbiomaxctl15.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If

                        ' Door 15's antipassback reads es15, including in the fallback case.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta15 As String
                            Select Case puerta15
                                Case "1"
                                    estadoPuerta15 = es1.Text
                                Case "2"
                                    estadoPuerta15 = es2.Text
                                Case "3"
                                    estadoPuerta15 = es3.Text
                                Case "4"
                                    estadoPuerta15 = es4.Text
                                Case "5"
                                    estadoPuerta15 = es5.Text
                                Case "6"
                                    estadoPuerta15 = es6.Text
                                Case "7"
                                    estadoPuerta15 = es7.Text
                                Case "8"
                                    estadoPuerta15 = es8.Text
                                Case "9"
                                    estadoPuerta15 = es9.Text
                                Case "10"
                                    estadoPuerta15 = es10.Text
                                Case "11"
                                    estadoPuerta15 = es11.Text
                                Case "12"
                                    estadoPuerta15 = es12.Text
                                Case "13"
                                    estadoPuerta15 = es13.Text
                                Case "14"
                                    estadoPuerta15 = es14.Text
                                Case "15"
                                    estadoPuerta15 = es15.Text

                            End Select
                            ' es15 "S" passes "F" and es15 "E" passes "D"; other values make no
                            ' call.
                            Select Case estadoPuerta15
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "F")

                                Case "E"

                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term15, "D")

                            End Select


                        End If
                    Else
                        ' Door 15 blocked: the padded message is logged and shown.
                        mensaje = "Puerta Bloqueada,   " & nom_usu_term15
                    End If

                ' Reached when puerta15 is not "1" to "15", for example "16" or "A". Nothing is
                ' opened and no state changes, but the event is still logged with the door text as
                ' it stands.
                Case Else

                    ' This text is also padded to 20 characters, so the logged Resultado is the
                    ' status without the name.
                    mensaje = "Puerta Erronea,     " & nom_usu_term15

            End Select

            'hORA DE ACCESO

            hora = Now()
            ' Four-digit year, two-digit month and two-digit day. The "/" in the format is the
            ' current culture's date separator, so the stored text follows the machine's settings.
            fecha = Format(hora.Date, "yyyy/MM/dd")
            ' The result text is cut here, not in the message itself. The status bar, balloon and
            ' LED still show the full message with the name.
            Dim ultimo_Resultado15 As String
            ' Mid keeps the first 20 characters. Every status text above is padded to exactly 20,
            ' so Resultado holds just the status. For example, "Puerta Bloqueada,   " followed by
            ' a name is cut back to "Puerta Bloqueada,   ".
            ultimo_Resultado15 = Mid(mensaje, 1, 20)


            ' The shared connection is closed first, so the Open below does not meet a connection
            ' that was left open elsewhere.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If

            ' Any failure while opening, preparing or running the insert is caught and reported
            ' through insertar_notificacion with "0". The door has already been driven at this
            ' point, so a logging failure does not undo the opening.
            Try
                ' dbCon is opened only for this one insert and closed right after it.
                dbCon.Open()
                cmd = New MySqlCommand()

                ' Values are sent as parameters, so quotes in a user name need no escaping and
                ' cannot break the statement.
                cmd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                ' If(x, "") sends an empty string instead of Nothing when the user id is unset.
                cmd.Parameters.AddWithValue("@codusuario", If(id_usu_term15, ""))
                ' The full user name is stored here, separately from the truncated result.
                cmd.Parameters.AddWithValue("@usuario", If(nom_usu_term15, ""))
                ' The date is sent as the formatted text, not as a Date value.
                cmd.Parameters.AddWithValue("@fecha", fecha)
                ' The time is taken from hora, the same reading as the date, as TimeSpan text with
                ' fractional seconds, such as "14:05:09.1234567".
                cmd.Parameters.AddWithValue("@hora", hora.TimeOfDay.ToString)
                ' The door is stored as text as it stands, so an out-of-range value such as "16"
                ' is recorded too.
                cmd.Parameters.AddWithValue("@puerta", If(puerta15, ""))
                ' ultimo_Resultado15 is always assigned by the Mid above, so the fallback to ""
                ' does not apply on this path.
                cmd.Parameters.AddWithValue("@resultado", If(ultimo_Resultado15, ""))
                cmd.CommandType = CommandType.Text
                cmd.Connection = dbCon
                ' One row is written for each door event on this path.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' The full exception text goes into the notification. The method then continues
                ' with the display steps.
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try
            ' The connection is closed after both success and failure, so it is not left open once
            ' the insert is done.
            dbCon.Close()
            ' The status bar shows the full message, name included, with a fresh Now rather than
            ' hora, so its time can differ slightly from the logged one.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta15 & " por " & nom_usu_term15 & " a las " & Now & ", resultado: " & mensaje
            ' The balloon title and text are set even when balloons are turned off, so the icon
            ' always holds the latest event.
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta15 & " por " & nom_usu_term15 & " a las " & Now & ", resultado: " & mensaje

            ' no_globos set to "1" suppresses only the balloon popup, not the text updates above.
            If My.Settings.no_globos <> "1" Then
                Me.NotifyIcon1.ShowBalloonTip(10)
            End If


            'SI NO ES ACCESO
        ElseIf accesoEnviado = "0,1,2,no" Then


            ' A denial opens no door and changes no state. Its padded text logs as "ACCESO
            ' DENEGADO,    ". puerta15 is logged as it stands and can be "0", because the door-15
            ' fallback runs only in the grant branch.
            mensaje = "ACCESO DENEGADO,    " & nom_usu_term15

            ' The denial takes its own clock reading for date and time, the same way as the grant
            ' branch.
            hora = Now()
            ' Same culture-dependent date format as the grant branch.
            fecha = Format(hora.Date, "yyyy/MM/dd")

            Dim ultimo_Resultado As String
            ' The 20-character cut keeps "ACCESO DENEGADO,    " and drops the name.
            ultimo_Resultado = Mid(mensaje, 1, 20)

            ' Closing first, again, so that the Open below does not meet an already open
            ' connection.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If

            ' Denial logging uses the same error handling. A failed insert is reported with "0",
            ' and the status and balloon still update.
            Try
                dbCon.Open()
                cmd = New MySqlCommand()
                ' This is the same insert as the grant branch, so both kinds of event land in
                ' accesos with the same columns.
                cmd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                ' An unset id is stored as an empty string.
                cmd.Parameters.AddWithValue("@codusuario", If(id_usu_term15, ""))
                cmd.Parameters.AddWithValue("@usuario", If(nom_usu_term15, ""))
                cmd.Parameters.AddWithValue("@fecha", fecha)
                ' The time text comes from hora, which is also the source of the date.
                cmd.Parameters.AddWithValue("@hora", hora.TimeOfDay.ToString)
                ' The door value may be "0" here, since the door-15 fallback is not applied to
                ' denials.
                cmd.Parameters.AddWithValue("@puerta", If(puerta15, ""))
                ' The fallback to "" cannot apply here, because Mid has just assigned
                ' ultimo_Resultado.
                cmd.Parameters.AddWithValue("@resultado", If(ultimo_Resultado, ""))

                cmd.CommandType = CommandType.Text
                cmd.Connection = dbCon
                ' One row is written for each denial.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' The same error report as for grants, with "0" as the second argument.
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try
            ' The connection is closed whether or not the insert succeeded.
            dbCon.Close()

            ' The status bar shows the full denial text with the name and a fresh Now.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta15 & " por " & nom_usu_term15 & " a las " & Now & ", resultado: " & mensaje
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta15 & " por " & nom_usu_term15 & " a las " & Now & ", resultado: " & mensaje

            ' As for grants, no_globos "1" only hides the popup.
            If My.Settings.no_globos <> "1" Then
                Me.NotifyIcon1.ShowBalloonTip(10)
            End If

        Else

        End If

        'MOSTRAR ACCESO EN ULTIMO ACCESO
        tTOutFinMis = 10
        ' Nothing compares equal to "" in VB, so an unset name also takes the Else path, which
        ' shows the access code instead.
        If nom_usu_term15 <> "" Then
            ' The last-access panel gets the name and the current time for every event that has a
            ' name, whatever its kind.
            ult_Acceso.usu_e.Text = nom_usu_term15
            ult_Acceso.fecha_E.Text = Now


            ' usu_e on form1 mirrors the panel's name field.
            usu_e.Text = nom_usu_term15

            ' The terminal description comes from desc15.
            ult_Acceso.t_e.Text = desc15.Text
            ' tipo_e reads "Acceso" when a door number is set and otherwise the current tipo15. A
            ' door of "0" counts as no door, and the check compares against both "0" and 0.
            ult_Acceso.tipo_e.Text = If(puerta15 <> "0" And puerta15 <> 0, "Acceso", tipo15)
            ' A photo error here only blanks foto_e, so the earlier image is not kept.
            Try
                ' The no_Foto setting governs the panel photo just as it governs the door slot.
                If My.Settings.no_Foto <> "1" Then

                    ' The panel loads the same image data that was used for the door slot.
                    Bytes_imagen(imagen_u_t_15, "imagen", ult_Acceso.foto_e)
                End If
            Catch ex As Exception
                ' A photo error here only blanks foto_e, so the earlier image is not kept.
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else
            ' With no user name, the access code is shown in both places. The panel's time,
            ' terminal, type and photo are left unchanged.
            ult_Acceso.usu_e.Text = cod_acc_term_15
            usu_e.Text = cod_acc_term_15
        End If


        ' For a door event, datos_e shows the door and the result; with no door it shows the bare
        ' message, so clock and incidence results appear without a door prefix.
        If puerta15 <> "0" And puerta15 <> 0 Then
            ' An empty mensaje, as after an unknown menu code, is shown as "ACCESO DENEGADO"
            ' whenever a door is set.
            If mensaje <> "" Then
                ' For example, door 3 with a grant shows "Puerta Nº 3 resultado: Apertura
                ' Concedida, " followed by the name.
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta15 & " resultado: " & mensaje
            Else
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta15 & " resultado: ACCESO DENEGADO"
            End If
        Else
            ' With no door, a Nothing message leaves datos_e empty.
            ult_Acceso.datos_e.Text = mensaje
        End If
        ' reubicacion_De_Datos runs after ult_Acceso has been filled, so it sees this event's
        ' values.
        reubicacion_De_Datos()
        'MOSTRAR ACCESO EN ULTIMO ACCESO MOSTRAR TERMINAL


        usu_mostrar = nom_usu_term15

        ' The same door test as above, now feeding the *_mostrar fields.
        If puerta15 <> "0" And puerta15 <> 0 Then
            ' tipo15 becomes "Acceso" whenever a door was set. This feeds tipo_mostrar and the
            ' tt15 test below before tipo15 is reset to "Fichaje".
            tipo15 = "Acceso"
            ' An empty message again falls back to the denial text in datos_mostrar.
            If mensaje <> "" Then
                datos_mostrar = "Puerta Nº " & puerta15 & " resultado: " & mensaje
            Else
                datos_mostrar = "Puerta Nº " & puerta15 & " resultado: ACCESO DENEGADO"
            End If
        Else
            ' With no door, datos_mostrar is just the message, or Nothing for an unknown code.
            datos_mostrar = mensaje
        End If

        ' fecha_mostrar takes a new Now, not the logged hora.
        fecha_mostrar = Now
        ' These shared fields keep this event's details after the method returns. Every path
        ' except the early exit assigns them.
        term_mostrar = desc15.Text
        ' tipo_mostrar is "Acceso" for door events and otherwise the tipo15 value that came in.
        tipo_mostrar = tipo15
        ' imagen_mostrar holds the same image data that was shown in the panels.
        imagen_mostrar = imagen_u_t_15


        'PANTALLA LED SI ES ACCESO
        If mensaje <> "" Then
            ' The full message, name included, goes to the display of controller 15, whichever
            ' controller drove the door. The write is skipped when mensaje is empty or Nothing, so
            ' an unknown menu code leaves the display unchanged.
            retorno = Kbiomaxctl15.WriteDisplay2(mensaje, 35, 2)
        End If

        ' When seg_fich15 is "1", the menu code and user id are kept for the next call. Any other
        ' value enables Timer21, returns the menu code to "0" and, unless tt15 is "2" with a door
        ' access, replaces the user id.
        If seg_fich15 <> "1" Then
            ' Timer21 is enabled only in this branch, so it is not started while seg_fich15 is
            ' "1".
            Timer21.Enabled = True

            ' Resetting the menu code means the next call does nothing until a new code is stored.
            ' "0" matches none of the branches above.
            num_menu_term_15 = "0"
            ' Example: tt15 "2" and a door event keep id_usu_term15. tt15 "1", or an event without
            ' a door, sets the id to "----".
            If tt15.Text = "2" And tipo15 = "Acceso" Then

            Else
                ' "----" replaces the id, so a later call without a fresh read does not reuse the
                ' previous user's id.
                id_usu_term15 = "----"

            End If
        Else
        End If


        ' Resetting tipo15 and puerta15 here, on every path except the early exit, makes the next
        ' call start with no door and the type "Fichaje".
        tipo15 = "Fichaje"
        ' The door-15 fallback in the grant branch depends on puerta15 being "0", which this reset
        ' makes true until a new door is stored.
        puerta15 = "0"


        ' A summary notification with "1" ends every path that gets this far. For a door event the
        ' message appears twice, once inside datos_mostrar and once on its own.
        insertar_notificacion("Terminal 15 - " & datos_mostrar & " - " & mensaje, "1")


    End Sub

End Class
