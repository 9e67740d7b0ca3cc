' Turns the current terminal 11 state into a result. num_menu_term_11 picks the message, and for a
' granted access the chosen door's relay is pulsed through one of the KBIOMAXctl controllers,
' antipassback state is updated, a row is written to the MySQL accesos table and a tray balloon is
' raised. Input comes through form fields that the caller fills first: num_menu_term_11, puerta11,
' nom_usu_term11, id_usu_term11, imagen_u_t_11, tipo11 and seg_fich11. Every state except
' "0,0,2,1" then copies the outcome to the ult_Acceso panel, the *_mostrar fields and the display
' of KBIOMAXctl11. Finally it resets puerta11 and tipo11 for the next event.
Imports System
Imports Microsoft.VisualBasic
Imports System.Management
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Net.Mail
Imports MySql.Data.MySqlClient 'Libreria MySql
Imports System.Web

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With num_menu_term_11 equal to "0,0,2,1" nothing happens at all. Any other value, matched or
    ''' not, runs the branch for its state and then the shared tail, which also clears or keeps the
    ''' session fields depending on seg_fich11.
    ''' </summary>
    Private Sub ShowWelcome11(ByVal sUserName As String)
        ' Local and never preset, so it starts as Nothing. A state that matches none of the
        ' branches leaves it Nothing, and VB compares Nothing equal to "", so the tail treats the
        ' result as empty and skips the display write.
        Dim mensaje_term11 As String
        ' Receives the Byte returned by whichever ActivateRelay or WriteDisplay2 call runs; each
        ' call replaces the previous value.
        Dim salida As Byte

        'SI EL NÚMERO DE INSTALACIÓN ES 1
        'num_menu_term_11 = 0 ,0, no ha detectado movimiento, mostramos logotipo GarriNo
        '(0,0,2,1 , 0 , 0 , 2 , 1)

        If num_menu_term_11 = "0,0,2,1" Then

        Else
            If num_menu_term_11 = "0,0,2,1,1" Then 'Ha detectado presencia, mostramos nombre del usuario(que aún no ha fichado)
                ' Presence detected before the user has clocked in: status text, " Inci N",
                ' incidence number and name. With estinciden_term11 "A", inci_term11 "7" and
                ' nom_usu_term11 "U" the message is "A Inci N7: U". String + treats a Nothing
                ' operand as "", so a missing part simply drops out of the text.
                mensaje_term11 = estinciden_term11 + " Inci N" + inci_term11 + ": " + nom_usu_term11
            ElseIf num_menu_term_11 = "0,0b,2,1,1" Then 'Ha detectado presencia, mostramos nombre del usuario(que aún no ha fichado)
                ' Same layout for state "0,0b,2,1,1" but with " N" instead of " Inci N", so the
                ' same values give "A N7: U". Neither presence state touches a relay or the log
                ' table; they reach only the display and the panels, through the tail.
                mensaje_term11 = estinciden_term11 + " N" + inci_term11 + ": " + nom_usu_term11
            ElseIf num_menu_term_11 = "0,2,1" Then 'Está fichando, mostramos el nombre del usuario.
                ' Clocking in progress: time, status and name joined as "T E: U" for
                ' tiempo_fichaje_term11 "T", Estado11 "E" and name "U". No relay and no accesos
                ' row.
                mensaje_term11 = tiempo_fichaje_term11 + " " + Estado11 + ": " + nom_usu_term11  '%%%%%%%%%%%%%%%%%%%%%%%%%%%% FICHAJE %%%%%%%%%%%%%%%%%%%%%%%%%%%%
            ElseIf num_menu_term_11 = "0,2,2,2,si" Then 'FICHAJE CORRECTO, SE MUESTRA MENSAJE
                ' Clocking accepted: the text is built exactly as for "0,2,1", so the wording
                ' alone does not tell the two states apart on the display.
                mensaje_term11 = tiempo_fichaje_term11 + " " + Estado11 + ": " + nom_usu_term11
                ' Forcing "0" makes the seg_fich11 check near the end take the reset path. Timer17
                ' is started and num_menu_term_11 returns to "0" after this confirmation, even if
                ' an earlier step had left seg_fich11 at "1".
                seg_fich11 = "0"
            ElseIf num_menu_term_11 = "0,1,2,si" Then 'ACCESO CORRECTO, SE MUESTRA MENSAJE
                ' Working copy of the door number. The door branch is chosen from this copy, while
                ' the antipassback lookups read puerta11 itself, which holds the same value once
                ' the loop ends.
                Dim puert As String
                ' Runs at most twice. If puerta11 is anything but "0", the first pass exits with
                ' it. If it is "0", puerta11 is set to "11" and the second pass exits with "11",
                ' so an access reported with door "0" is handled and logged as door 11. A Nothing
                ' puerta11 compares unequal to "0", exits at once, matches no door and ends as
                ' "Puerta Erronea".
                While 1
                    puert = puerta11
                    If (puert <> "0") Then Exit While
                    puerta11 = "11"
                End While

                ' Door 1 block, the template repeated for all fifteen doors. If the door is not
                ' blocked, it fills the ventcontrol slot for door 1 with user and photo, sets the
                ' granted message, and pulses the relay on the controller named in ipp1. With
                ' antipassback on, it then updates the user's antipassback state from es1. A
                ' blocked door only sets the blocked message: no relay, no ventcontrol update and
                ' no antipassback change. Both outcomes are logged after the door chain.
                If (puert = "1") Then 'APERTURA PUERTA 1
                    ' estinip1.Text equal to "1" blocks door 1; any other text, empty included,
                    ' lets the access through.
                    If estinip1.Text <> "1" Then
                        ' Enables the ventcontrol timer paired with slot 1 before the name and
                        ' photo are placed there, using the same numbering as the door.
                        ventcontrol.Timer1.Enabled = True
                        ventcontrol.usu1.Text = nom_usu_term11
                        Try
                            ' The photo is read from imagen_u_t_11 through Bytes_imagen into img1
                            ' unless the no_Foto setting is "1". In that case img1 keeps whatever
                            ' image it already had.
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img1)
                        Catch ex As Exception
                            ' Any failure while loading the photo blanks the slot picture instead
                            ' of stopping the grant, so the relay below still fires.
                            ventcontrol.img1.Image = Nothing
                        End Try
                        ' The fixed prefix "Apertura Concedida, " is exactly 20 characters. This
                        ' matters for the log: Mid(mensaje_term11, 1, 20) further down keeps only
                        ' this prefix, so the Resultado column never holds the name.
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' Relay call for controller 1 of fifteen. The relay index is Val(rp1.Text)
                        ' - 1, so rp1 "1" addresses relay 0 and rp1 "2" relay 1. The second
                        ' argument is Val(segaper.Text) * 10, so segaper "3" sends 30. Both pass
                        ' through CByte, which raises OverflowException outside 0 to 255: rp1 "0"
                        ' or empty gives -1, and segaper "26" gives 260. That exception is not
                        ' caught in this method and would end it before the log insert.
                        If ipp1.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        ' ipp1.Text selects which KBIOMAXctl controller owns the relay. Only the
                        ' line whose literal equals ipp1.Text fires, and a value outside "1" to
                        ' "15" fires none while the granted message stays set. Door 1 takes its
                        ' time from segaper; doors 2 to 15 use segaper2 to segaper15.
                        If ipp1.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))
                        If ipp1.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp1.Text) - 1), CByte(Val(segaper.Text) * 10))

                        ' Antipassback runs only when the act_antipassback setting is exactly "1",
                        ' and only on a granted access. The door's es control decides the state
                        ' passed for id_usu_term11: "S" leads to "F", "E" leads to "D", and any
                        ' other text makes no call.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta1 As String
                            ' Selects on puerta11 rather than puert. After the loop both hold "1"
                            ' in this branch, so es1 is the control read. Had no case matched,
                            ' estadoPuerta1 would stay Nothing and the next Select would match
                            ' nothing.
                            Select Case puerta11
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
                            Select Case estadoPuerta1
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        ' Blocked door: the prefix "Puerta Bloqueada,   " is padded to exactly 20
                        ' characters, so the log stores that phrase as the result and the name
                        ' only in the usuario column.
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "2") Then 'APERTURA PUERTA 2
                    ' Door 2 repeats the door 1 template with estinip2, Timer2, usu2, img2, ipp2,
                    ' rp2, segaper2 and es2. A change to one door's handling has to be repeated in
                    ' all fifteen copies to keep the doors alike.
                    If estinip2.Text <> "1" Then
                        ventcontrol.Timer2.Enabled = True
                        ventcontrol.usu2.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img2)
                        Catch ex As Exception
                            ventcontrol.img2.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' Worked case: ipp2 "4", rp2 "3", segaper2 "2" fires only the KBIOMAXctl4
                        ' line, with relay byte 2 and time byte 20.
                        If ipp2.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))
                        If ipp2.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp2.Text) - 1), CByte(Val(segaper2.Text) * 10))

                        ' The lookup reads es2 here because puerta11 is "2" in this branch. es2
                        ' "E" sends "D" for id_usu_term11 and es2 "S" sends "F".
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta2 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta2
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        ' Same 20-character blocked prefix as door 1. The ventcontrol slot for
                        ' door 2 keeps whatever it showed before.
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "3") Then 'APERTURA PUERTA 3
                    ' Door 3 is gated by estinip3, and Timer3, usu3 and img3 form its ventcontrol
                    ' slot.
                    If estinip3.Text <> "1" Then
                        ventcontrol.Timer3.Enabled = True
                        ventcontrol.usu3.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img3)
                        Catch ex As Exception
                            ventcontrol.img3.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' Val reads leading digits and a decimal point, and CByte rounds half to
                        ' even. rp3 "1.5" gives 0.5, which becomes relay 0, while rp3 "2.5" gives
                        ' 1.5, which becomes relay 2.
                        If ipp3.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))
                        If ipp3.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp3.Text) - 1), CByte(Val(segaper3.Text) * 10))

                        ' Antipassback for door 3 reads es3. A text such as " S" with a leading
                        ' space matches neither case, so no call is made.
                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta3 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta3
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "4") Then 'APERTURA PUERTA 4
                    ' Door 4 block, gated by estinip4 and shown in ventcontrol slot 4.
                    If estinip4.Text <> "1" Then
                        ventcontrol.Timer4.Enabled = True
                        ventcontrol.usu4.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img4)
                        Catch ex As Exception
                            ventcontrol.img4.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' The largest time that fits is segaper4 "25.5", since 25.5 * 10 = 255;
                        ' "25.6" gives 256 and CByte overflows. Fractional inputs work because Val
                        ' returns a Double before the multiplication.
                        If ipp4.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))
                        If ipp4.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp4.Text) - 1), CByte(Val(segaper4.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta4 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta4
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "5") Then 'APERTURA PUERTA 5
                    ' Door 5 block, gated by estinip5 and shown in ventcontrol slot 5.
                    If estinip5.Text <> "1" Then
                        ventcontrol.Timer5.Enabled = True
                        ventcontrol.usu5.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img5)
                        Catch ex As Exception
                            ventcontrol.img5.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' An empty rp5 makes Val return 0, so the relay argument is -1 and CByte
                        ' raises OverflowException. rp5 has to be at least "1" for door 5 to open.
                        If ipp5.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))
                        If ipp5.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp5.Text) - 1), CByte(Val(segaper5.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta5 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta5
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "6") Then ' APERTURA PUERTA 6
                    ' Door 6 block, gated by estinip6 and shown in ventcontrol slot 6.
                    If estinip6.Text <> "1" Then
                        ventcontrol.Timer6.Enabled = True
                        ventcontrol.usu6.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img6)
                        Catch ex As Exception
                            ventcontrol.img6.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' A non-numeric segaper6 such as "abc" makes Val return 0, so the time
                        ' byte is 0 rather than an error.
                        If ipp6.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))
                        If ipp6.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp6.Text) - 1), CByte(Val(segaper6.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta6 As String
                            Select Case puerta11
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
                            ' As at every door, an es6 value other than "S" or "E" leaves the
                            ' antipassback state untouched even though the door opened.
                            Select Case estadoPuerta6
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "7") Then 'APERTURA PUERTA 7
                    ' Door 7 block, gated by estinip7 and shown in ventcontrol slot 7.
                    If estinip7.Text <> "1" Then
                        ventcontrol.Timer7.Enabled = True
                        ventcontrol.usu7.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img7)
                        Catch ex As Exception
                            ventcontrol.img7.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' Val stops at the first character it cannot read, so segaper7 "3 s" still
                        ' yields 3 and a time byte of 30.
                        If ipp7.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))
                        If ipp7.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp7.Text) - 1), CByte(Val(segaper7.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta7 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta7
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "8") Then 'APERTURA PUERTA 8
                    ' Door 8 block, gated by estinip8 and shown in ventcontrol slot 8.
                    If estinip8.Text <> "1" Then
                        ventcontrol.Timer8.Enabled = True
                        ventcontrol.usu8.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img8)
                        Catch ex As Exception
                            ventcontrol.img8.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' Val skips leading spaces, so rp8 "  4" is read as 4 and relay 3 is used.
                        ' ipp8 is compared as a string and gets no such tolerance.
                        If ipp8.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))
                        If ipp8.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp8.Text) - 1), CByte(Val(segaper8.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta8 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta8
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "9") Then 'APERTURA PUERTA 9
                    ' Door 9 block, gated by estinip9 and shown in ventcontrol slot 9.
                    If estinip9.Text <> "1" Then
                        ventcontrol.Timer9.Enabled = True
                        ventcontrol.usu9.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img9)
                        Catch ex As Exception
                            ventcontrol.img9.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' ipp9 is matched by exact string equality. " 9" or "09" matches none of
                        ' the fifteen literals, so no relay fires while the message still reports
                        ' the door as opened.
                        If ipp9.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))
                        If ipp9.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp9.Text) - 1), CByte(Val(segaper9.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta9 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta9
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "10") Then 'APERTURA PUERTA 10
                    ' Door 10 block, gated by estinip10 and shown in ventcontrol slot 10.
                    If estinip10.Text <> "1" Then
                        ventcontrol.Timer10.Enabled = True
                        ventcontrol.usu10.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img10)
                        Catch ex As Exception
                            ventcontrol.img10.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' rp10 "1" with segaper10 "10" sends relay 0 and a time of 100 to the
                        ' controller named in ipp10.
                        If ipp10.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))
                        If ipp10.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp10.Text) - 1), CByte(Val(segaper10.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta10 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta10
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "11") Then 'APERTURA PUERTA 11
                    ' Door 11 is also the branch taken when puerta11 arrived as "0", because the
                    ' loop above rewrote it to "11".
                    If estinip11.Text <> "1" Then
                        ventcontrol.Timer11.Enabled = True
                        ventcontrol.usu11.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img11)
                        Catch ex As Exception
                            ventcontrol.img11.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' Worked case: ipp11 "11", rp11 "2", segaper11 "4" fires KBIOMAXctl11 with
                        ' relay 1 and time 40. KBIOMAXctl11 is also the controller whose display
                        ' is written at the end.
                        If ipp11.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))
                        If ipp11.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp11.Text) - 1), CByte(Val(segaper11.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta11 As String
                            ' When the door came from the "0" default, puerta11 is already "11" at
                            ' this point, so es11 is the control read.
                            Select Case puerta11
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
                            Select Case estadoPuerta11
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "12") Then 'APERTURA PUERTA 12
                    ' Door 12 block, gated by estinip12 and shown in ventcontrol slot 12.
                    If estinip12.Text <> "1" Then
                        ventcontrol.Timer12.Enabled = True
                        ventcontrol.usu12.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img12)
                        Catch ex As Exception
                            ventcontrol.img12.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' ipp12 can name any of the fifteen controllers. With ipp12 "1", the door
                        ' 12 relay is driven through KBIOMAXctl1 even though the event came from
                        ' terminal 11.
                        If ipp12.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))
                        If ipp12.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp12.Text) - 1), CByte(Val(segaper12.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta12 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta12
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If

                    Else 'Puerta bloqueada
                        ' Blocked door 12 keeps the same 20-character prefix, so its log result
                        ' matches the other blocked doors.
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "13") Then 'APERTURA PUERTA 13
                    ' Door 13 block, gated by estinip13 and shown in ventcontrol slot 13.
                    If estinip13.Text <> "1" Then
                        ventcontrol.Timer13.Enabled = True
                        ventcontrol.usu13.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img13)
                        Catch ex As Exception
                            ventcontrol.img13.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' segaper13 "0" sends a time byte of 0; the call is still made.
                        If ipp13.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))
                        If ipp13.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp13.Text) - 1), CByte(Val(segaper13.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta13 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta13
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "14") Then 'APERTURA PUERTA 14
                    ' Door 14 block, gated by estinip14 and shown in ventcontrol slot 14.
                    If estinip14.Text <> "1" Then
                        ventcontrol.Timer14.Enabled = True
                        ventcontrol.usu14.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img14)
                        Catch ex As Exception
                            ventcontrol.img14.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' rp14 "256" gives 255 and is accepted by CByte; "257" gives 256 and
                        ' overflows.
                        If ipp14.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))
                        If ipp14.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp14.Text) - 1), CByte(Val(segaper14.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta14 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta14
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If

                ElseIf (puert = "15") Then 'APERTURA PUERTA 15
                    ' Door 15 is the last door handled; a puert outside "1" to "15" drops to the
                    ' Puerta Erronea branch below.
                    If estinip15.Text <> "1" Then
                        ventcontrol.Timer15.Enabled = True
                        ventcontrol.usu15.Text = nom_usu_term11
                        Try
                            If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ventcontrol.img15)
                        Catch ex As Exception
                            ventcontrol.img15.Image = Nothing
                        End Try
                        mensaje_term11 = "Apertura Concedida, " + nom_usu_term11

                        ' Same relay pattern as the other doors, reading ipp15, rp15 and
                        ' segaper15.
                        If ipp15.Text = "1" Then salida = KBIOMAXctl1.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "2" Then salida = KBIOMAXctl2.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "3" Then salida = KBIOMAXctl3.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "4" Then salida = KBIOMAXctl4.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "5" Then salida = KBIOMAXctl5.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "6" Then salida = KBIOMAXctl6.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "7" Then salida = KBIOMAXctl7.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "8" Then salida = KBIOMAXctl8.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "9" Then salida = KBIOMAXctl9.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "10" Then salida = KBIOMAXctl10.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "11" Then salida = KBIOMAXctl11.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "12" Then salida = KBIOMAXctl12.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "13" Then salida = KBIOMAXctl13.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "14" Then salida = KBIOMAXctl14.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))
                        If ipp15.Text = "15" Then salida = KBIOMAXctl15.ActivateRelay(CByte(Val(rp15.Text) - 1), CByte(Val(segaper15.Text) * 10))

                        If My.Settings.act_antipassback = "1" Then
                            Dim estadoPuerta15 As String
                            Select Case puerta11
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
                            Select Case estadoPuerta15
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term11, "D")
                            End Select
                        End If
                    Else 'Puerta bloqueada
                        mensaje_term11 = "Puerta Bloqueada,   " + nom_usu_term11
                    End If
                Else 'Puerta Erronea
                    ' Reached for a door number with no block, such as "16" or Nothing. No relay
                    ' fires, but the result is still logged and shown. The prefix is padded to 20
                    ' characters like the others.
                    mensaje_term11 = "Puerta Erronea,     " + nom_usu_term11
                End If

                ' A single timestamp feeds both the date and the time columns, so they cannot
                ' straddle midnight. The status bar and balloon below call Now again and can show
                ' a slightly later time.
                Dim ahora As Date = Now
                ' Date part only, in year/month/day order; the slash in a .NET custom date format
                ' stands for the current culture's date separator.
                Dim Fecha_Log As String = Format(ahora.Date, "yyyy/MM/dd")
                ' Keeps the first 20 characters. Every message this branch builds begins with a
                ' 20-character prefix, so "Apertura Concedida, U" is stored as "Apertura
                ' Concedida, " and the user appears only in the usuario column.
                Dim term_Log As String = Mid(mensaje_term11, 1, 20)


                ' Closing first means Open starts from a closed connection even if an earlier
                ' caller left dbCon open; closing an already closed connection raises nothing.
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                Try
                    ' Open sits inside the Try, so a connection failure is reported through
                    ' insertar_notificacion instead of ending the method.
                    dbCon.Open()
                    Dim command As MySqlCommand = New MySqlCommand
                    ' Values are bound as parameters rather than joined into the SQL text.
                    command.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    ' If(x, "") turns a Nothing id into an empty string, so the parameter value is
                    ' never Nothing; the same applies to usuario and puerta.
                    command.Parameters.AddWithValue("@codusuario", If(id_usu_term11, ""))
                    command.Parameters.AddWithValue("@usuario", If(nom_usu_term11, ""))
                    command.Parameters.AddWithValue("@fecha", Fecha_Log)
                    ' TimeSpan.ToString gives hh:mm:ss, followed by a seven-digit fraction when it
                    ' is non-zero, for example "14:05:09.1234567".
                    command.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                    ' puerta11 here is the door actually handled, "11" when the default loop
                    ' applied.
                    command.Parameters.AddWithValue("@puerta", If(puerta11, ""))
                    ' The 20-character cut, not the full message.
                    command.Parameters.AddWithValue("@resultado", term_Log)
                    command.CommandType = CommandType.Text
                    command.Connection = dbCon
                    ' One row per granted, blocked or wrong-door access; presence and clock-in
                    ' states write no row.
                    command.ExecuteNonQuery()
                Catch ex As Exception
                    ' Any failure from Open to ExecuteNonQuery ends up here. The full exception
                    ' text is passed on, and the UI updates below still run.
                    insertar_notificacion("Error " & ex.ToString, "0")
                End Try
                ' Closed after the insert whether or not it succeeded.
                dbCon.Close()
                ' The status bar gets the untruncated message, name included, unlike the Resultado
                ' column.
                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta11 & " por " & nom_usu_term11 & " a las " & Now & ", resultado: " & mensaje_term11
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta11 & " por " & nom_usu_term11 & " a las " & Now & ", resultado: " & mensaje_term11
                ' The balloon text is set in every case but shown only when no_globos is not "1".
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(10)
                End If

            ElseIf num_menu_term_11 = "0,1,2,no" Then 'ACCESO DENEGADO, SE MUESTRA MENSAJE
                ' Denied access: the prefix "ACCESO DENEGADO,    " is 20 characters, so the logged
                ' result is just that phrase. No relay, ventcontrol or antipassback action happens
                ' here.
                mensaje_term11 = "ACCESO DENEGADO,    " + nom_usu_term11

                ' Same timestamp, truncation and insert sequence as the granted branch. puerta11
                ' has not been through the "0" to "11" default here, so a denial with door "0" is
                ' stored with Puerta "0" and the tail treats it as having no door.
                Dim ahora As Date = Now
                Dim Fecha_Log As String = Format(ahora.Date, "yyyy/MM/dd")
                Dim term_Log As String = Mid(mensaje_term11, 1, 20)


                ' Same close-then-open pattern as the granted branch.
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                Try
                    dbCon.Open()
                    Dim command As MySqlCommand = New MySqlCommand
                    command.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    command.Parameters.AddWithValue("@codusuario", If(id_usu_term11, ""))
                    command.Parameters.AddWithValue("@usuario", If(nom_usu_term11, ""))
                    command.Parameters.AddWithValue("@fecha", Fecha_Log)
                    command.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                    ' Unlike the granted branch, this can be "0" because the default loop never
                    ' ran.
                    command.Parameters.AddWithValue("@puerta", If(puerta11, ""))
                    command.Parameters.AddWithValue("@resultado", term_Log)
                    command.CommandType = CommandType.Text
                    command.Connection = dbCon
                    command.ExecuteNonQuery()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                End Try
                dbCon.Close()
                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta11 & " por " & nom_usu_term11 & " a las " & Now & ", resultado: " & mensaje_term11
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta11 & " por " & nom_usu_term11 & " a las " & Now & ", resultado: " & mensaje_term11
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(10)
                End If

            Else

            End If

            ''''''''''''''''''' FIN DE ACCESO '''''''''''''''''' 

            tTOutFinMis = 10

            ' Shared tail for every state except "0,0,2,1", entered after tTOutFinMis is set to
            ' 10. A Nothing name counts as empty under VB string comparison and takes the else
            ' path.
            If nom_usu_term11 <> "" Then
                ult_Acceso.usu_e.Text = nom_usu_term11
                ult_Acceso.fecha_E.Text = Now
                usu_e.Text = nom_usu_term11
                ult_Acceso.t_e.Text = desc11.Text
                ' Shows "Acceso" whenever a door is set, otherwise tipo11 as the caller left it.
                ' After the previous call's reset, that is "Fichaje". And evaluates both
                ' comparisons, and the second compares puerta11 numerically with 0.
                ult_Acceso.tipo_e.Text = If(puerta11 <> "0" And puerta11 <> 0, "Acceso", tipo11)
                ' Unlike the ventcontrol slots, this photo is loaded for every state with a known
                ' name, including denials and clock-ins.
                Try
                    ' A failed photo load only blanks the panel's photo.
                    If My.Settings.no_Foto <> "1" Then Bytes_imagen(imagen_u_t_11, "imagen", ult_Acceso.foto_e)
                Catch ex As Exception
                    ult_Acceso.foto_e.Image = Nothing
                End Try

            Else
                ' Without a name the panel shows cod_acc_term_11 instead, and neither the time nor
                ' the photo is updated.
                ult_Acceso.usu_e.Text = cod_acc_term_11
                usu_e.Text = cod_acc_term_11
            End If
            ' A door counts as set when puerta11 is neither "0" nor numerically 0. A clock-in with
            ' puerta11 "0" shows the message alone.
            If puerta11 <> "0" And puerta11 <> 0 Then
                If mensaje_term11 <> "" Then
                    ult_Acceso.datos_e.Text = "Puerta Nº " + puerta11 + " resultado: " + mensaje_term11
                Else
                    ' Used when a door is set but the state assigned no message, leaving
                    ' mensaje_term11 Nothing; the panel then reports a denial.
                    ult_Acceso.datos_e.Text = "Puerta Nº " + puerta11 + " resultado: ACCESO DENEGADO"
                End If

            Else
                ult_Acceso.datos_e.Text = mensaje_term11
            End If

            ' Called after the panel is filled but before the *_mostrar fields below are assigned,
            ' so during this call they still hold the previous event's values.
            reubicacion_De_Datos()
            'para subfichas
            usu_mostrar = nom_usu_term11        'usuario que realiza el acceso
            If puerta11 <> "0" And puerta11 <> 0 Then
                ' tipo11 becomes "Acceso" here, before the tt11 check below reads it and before
                ' the reset to "Fichaje" at the end.
                tipo11 = "Acceso"
                If mensaje_term11 <> "" Then
                    ' Same door and result text as the panel, so datos_mostrar and datos_e agree.
                    ' Door "3" with the granted message gives "Puerta Nº 3 resultado: Apertura
                    ' Concedida, U".
                    datos_mostrar = "Puerta Nº " + puerta11 + " resultado: " + mensaje_term11
                Else
                    datos_mostrar = "Puerta Nº " + puerta11 + " resultado: ACCESO DENEGADO"
                End If
            Else
                datos_mostrar = mensaje_term11
            End If
            ' These fields mirror this event: time, terminal description, type and photo.
            fecha_mostrar = Now
            term_mostrar = desc11.Text
            tipo_mostrar = tipo11
            imagen_mostrar = imagen_u_t_11

            ' Only a non-empty message is sent to the device, so a state with no branch leaves the
            ' display as it was.
            If mensaje_term11 <> "" Then
                ' The display write always goes to KBIOMAXctl11, whichever controller pulsed the
                ' relay; 35 and 2 are passed as they stand.
                salida = KBIOMAXctl11.WriteDisplay2(mensaje_term11, 35, 2)
            End If

            ' seg_fich11 "1" keeps the state, timer and user id as they are. Any other value,
            ' including the "0" set by the clock-in confirmation, starts Timer17 and returns the
            ' state to "0".
            If seg_fich11 <> "1" Then
                Timer17.Enabled = True
                num_menu_term_11 = "0"
                ' The id is kept only when tt11.Text is "2" and this pass was an access. Every
                ' other case replaces it with "----". tipo11 is read here before the reset below.
                If tt11.Text = "2" And tipo11 = "Acceso" Then 'usuario incorrecto en "identificar presencia"

                Else
                    id_usu_term11 = "----"
                End If
            Else

            End If

            ' Reset regardless of seg_fich11, so the next call sees tipo11 "Fichaje" and puerta11
            ' "0" unless the caller sets them again. That "0" is what the default loop in the
            ' access branch turns into "11".
            tipo11 = "Fichaje"
            puerta11 = "0"


            ' Notification with flag "1". With no door set, datos_mostrar equals mensaje_term11,
            ' so the text repeats, as in "Terminal 11 - X - X".
            insertar_notificacion("Terminal 11 - " + datos_mostrar + " - " + mensaje_term11, "1")
        End If

    End Sub


End Class
