' Handles one terminal-5 event, chosen by the menu-state string num_menu_term_5. Clock-in and
' incident codes only build a result text. The "0,1,2,si" door code pulses a relay on one of
' fifteen controllers, updates the user's antipassback state and inserts a row into the accesos
' table, and "0,1,2,no" inserts a denial row. Per-door settings come from form controls numbered 1
' to 15 (estinipN, ippN, rpN, segaperN, esN), and the outcome is written into ventcontrol's slot
' with the same number. Every code except "0,0,2,1" then copies the outcome into ult_Acceso, the
' *_mostrar fields and the terminal's display. It finishes by setting tipo5 to "Fichaje" and
' puerta5 to "0" and, unless seg_fich5 is "1", resetting num_menu_term_5 and id_usu_term5.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.IO.File
Imports Microsoft.Win32
Imports System.Threading.Thread
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result depends entirely on form-level terminal-5 fields (num_menu_term_5, puerta5,
    ''' nom_usu_term5, id_usu_term5, imagen_u_t_5, seg_fich5, tipo5), which the caller must fill
    ''' before calling; the method writes several of them back before it returns.
    ''' </summary>
    Private Sub ShowWelcome5(ByVal sUserName As String)
        'Este Sub es para los envios cuando sucede un fichaje o apertura del lector
        '=======================================================================
        'MOSTRAMOS LOS DATOS DEL ULTIMO ACCESO
        '=======================================================================
        Dim ret As Byte
        ' Starts as Nothing and stays Nothing when num_menu_term_5 matches none of the codes
        ' below; VB compares Nothing equal to "", so the later resultado5 <> "" tests then skip
        ' the display write and use the "ACCESO DENEGADO" fallback text.
        Dim resultado5 As String
        ' Used only by door case 1 to hold that door's es1 letter; cases 2 to 15 keep the same
        ' letter in resultado_an instead.
        Dim res As String
        ' Holds the esN letter of the door being opened in cases 2 to 15; only "S" and "E" trigger
        ' a state change, and any other value, including empty, leaves the user's antipassback
        ' state as it was.
        Dim resultado_an As String
        'GRUPO DE USUARIO
        If num_menu_term_5 = "0,0,2,1" Then 'Denegado
            ' This code leaves at once, so nothing is logged, displayed or reset: puerta5, tipo5,
            ' num_menu_term_5 and id_usu_term5 keep whatever they held on entry, and tTOutFinMis
            ' is not set.
            Exit Sub
        ElseIf num_menu_term_5 = "0,0,2,1,1" Then
            ' Text is the incident status, the fixed " Inci N", the incident number, ": " and the
            ' user name, so estinciden_term5 "ST", inci_term5 "3" and name "U1" give "ST Inci N3:
            ' U1". No door row is inserted for this code; the text goes only to ult_Acceso, the
            ' display and the notification.
            resultado5 = estinciden_term5 + " Inci N" + inci_term5 + ": " + nom_usu_term5
        ElseIf num_menu_term_5 = "0,0b,2,1,1" Then
            ' Same layout as the previous code without "Inci": "ST", "3" and "U1" give "ST N3:
            ' U1". Only the "0b" part of the code selects this shorter form.
            resultado5 = estinciden_term5 + " N" + inci_term5 + ": " + nom_usu_term5
        ElseIf num_menu_term_5 = "0,2,1" Then
            ' Clock-in text is time, one space, Estado5, ": " and the name. puerta5 is not touched
            ' here, so the value it holds on entry still decides below whether this event is shown
            ' as a door access.
            resultado5 = tiempo_fichaje_term5 + " " + Estado5 + ": " + nom_usu_term5
        ElseIf num_menu_term_5 = "0,2,2,2,si" Then
            ' Builds the same text as code "0,2,1"; the only difference is the seg_fich5 reset on
            ' the next line.
            resultado5 = tiempo_fichaje_term5 + " " + Estado5 + ": " + nom_usu_term5
            ' Forcing seg_fich5 to "0" makes the tail take the reset path, so num_menu_term_5 goes
            ' back to "0", Timer6 is enabled and id_usu_term5 is normally cleared to "----".
            seg_fich5 = "0"
        ElseIf num_menu_term_5 = "0,1,2,si" Then
            ' A door request that arrives with puerta5 = 0 is treated as door 5. The body runs at
            ' most once, because the assignment makes the condition false, so this acts as a
            ' default rather than a loop.
            Do While puerta5 = 0
                puerta5 = 5
            Loop
                ' Cases 1 to 15 each serve one door through the controls carrying its number, and
                ' any other value reaches Case Else. Each case first checks estinipN. When it is
                ' "1" the door is reported as blocked. Otherwise ventcontrol slot N is filled, one
                ' relay is pulsed, and the antipassback state is updated when that feature is on.
                Select Case puerta5
                    ' Door 1 reads segaper.Text for its opening time, while doors 2 to 15 read
                    ' segaper2 to segaper15, so editing door 1's time means editing the unnumbered
                    ' control.
                    Case 1
                        ' Only the exact text "1" blocks the door; empty or any other text lets it
                        ' open. A blocked door still gets its accesos row below, with the blocked
                        ' label as its result.
                        If estinip1.Text <> "1" Then
                            ' Timer1, usu1 and img1 form ventcontrol's slot for door 1. Each case
                            ' writes only its own numbered slot, so consecutive events on
                            ' different doors fill different slots.
                            ventcontrol.Timer1.Enabled = True
                            ' The name is written before the photo load, so it stays in usu1 even
                            ' when the photo fails.
                            ventcontrol.usu1.Text = nom_usu_term5
                            ' The Try covers only the photo. Any exception from Bytes_imagen
                            ' blanks img1 and execution continues, so a bad image never stops the
                            ' relay pulse or the row insert.
                            Try
                                ' When no_Foto is "1" the load is skipped and img1 is not cleared,
                                ' so it keeps the image from the previous event on this door.
                                If My.Settings.no_Foto <> "1" Then
                                    ' Bytes_imagen receives the user's image data imagen_u_t_5,
                                    ' the literal "imagen" and the control to fill; the same
                                    ' three-argument pattern repeats for every door and for
                                    ' ult_Acceso.foto_e.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img1) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Blanking the image on failure keeps a stale photo of an earlier
                                ' user from showing next to this user's name.
                                ventcontrol.img1.Image = Nothing
                            End Try
                            ' The If lines that follow choose the controller from ipp1.Text; at
                            ' most one matches, because each compares a different literal. The
                            ' relay index is Val(rp1.Text) - 1 and the second argument is
                            ' Val(segaper.Text) * 10. For example, ipp1 "3", rp1 "2" and segaper
                            ' "4" give KBIOMAXctl3.ActivateRelay(1, 40). If ipp1 holds none of "1"
                            ' to "15", no relay fires but the result still reads "Apertura
                            ' Concedida". Val of empty or non-numeric text is 0, so an empty rp1
                            ' passes index -1.
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp1.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 2
                            If ipp1.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 3
                            If ipp1.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 4
                            If ipp1.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 5
                            If ipp1.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 6
                            If ipp1.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 7
                            If ipp1.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 8
                            If ipp1.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 9
                            If ipp1.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 10
                            If ipp1.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 11
                            If ipp1.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 12
                            If ipp1.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 13
                            If ipp1.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 14
                            If ipp1.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'Activar Relé 15
                            If ipp1.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' Reached only when act_antipassback is "1", after the relay has
                                ' been pulsed. Inside Case 1 puerta5 is 1, so of these string
                                ' labels only Case "1" can match, and res receives es1.Text.
                                Select Case puerta5
                                    Case "1"
                                        res = es1.Text
                                    Case "2"
                                        res = es2.Text
                                    Case "3"
                                        res = es3.Text
                                    Case "4"
                                        res = es4.Text
                                    Case "5"
                                        res = es5.Text
                                    Case "6"
                                        res = es6.Text
                                    Case "7"
                                        res = es7.Text
                                    Case "8"
                                        res = es8.Text
                                    Case "9"
                                        res = es9.Text
                                    Case "10"
                                        res = es10.Text
                                    Case "11"
                                        res = es11.Text
                                    Case "12"
                                        res = es12.Text
                                    Case "13"
                                        res = es13.Text
                                    Case "14"
                                        res = es14.Text
                                    Case "15"
                                        res = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case res
                                    ' An "S" on the door switches the user identified by
                                    ' id_usu_term5 to antipassback state "F".
                                    Case "S"
                                        ' The key is id_usu_term5, not the displayed name. The
                                        ' tail may later clear it to "----", so the state must be
                                        ' written here, before that reset.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' An "E" on the door switches the same user to state "D"; "S"
                                    ' and "E" are the only letters acted on.
                                    Case "E"
                                        ' Like the "S" branch, this runs only after the relay
                                        ' call, so the opening happens even if this call fails.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' The label plus its three spaces is exactly 20 characters, so the
                            ' later Mid(..., 1, 20) stores just "Puerta Bloqueada,   " in the
                            ' Resultado column, while the status bar and the display get the name
                            ' too.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 1.
                    Case 2
                        ' Door 2 follows door 1's flow, but its opening time comes from segaper2.
                        ' A value of "1" in estinip2 skips the relay, ventcontrol slot 2 and the
                        ' antipassback update.
                        If estinip2.Text <> "1" Then
                            ' Enabling Timer2 touches only slot 2, so it leaves door 1's slot as
                            ' it is.
                            ventcontrol.Timer2.Enabled = True
                            ' usu2 receives the name even when the photo below fails or is
                            ' disabled.
                            ventcontrol.usu2.Text = nom_usu_term5
                            ' The Try covers only the photo: an exception clears img2 and the door
                            ' still opens.
                            Try
                                ' With no_Foto set to "1", img2 is left untouched and keeps its
                                ' previous picture.
                                If My.Settings.no_Foto <> "1" Then
                                    ' The image comes from imagen_u_t_5 whichever door is used,
                                    ' because every event here belongs to terminal 5.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img2) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' On a failed load, img2 is emptied rather than left showing a
                                ' former user.
                                ventcontrol.img2.Image = Nothing
                            End Try
                            ' Label set before the relay calls, so it reads "Apertura Concedida"
                            ' even when ipp2 matches no controller. Example: ipp2 "12", rp2 "1",
                            ' segaper2 "3" call KBIOMAXctl12.ActivateRelay(0, 30); ipp2 "16" calls
                            ' nothing.
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp2.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 2
                            If ipp2.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 3
                            If ipp2.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 4
                            If ipp2.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 5
                            If ipp2.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 6
                            If ipp2.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 7
                            If ipp2.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 8
                            If ipp2.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 9
                            If ipp2.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 10
                            If ipp2.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 11
                            If ipp2.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 12
                            If ipp2.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 13
                            If ipp2.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 14
                            If ipp2.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'Activar Relé 15
                            If ipp2.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' Inside Case 2, puerta5 is 2, so only Case "2" assigns, and
                                ' resultado_an receives es2.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    ' The only label that can match in this case; door 2's letter
                                    ' comes from es2.
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' Exit-type letter "S" sets state "F" for id_usu_term5.
                                    Case "S"
                                        ' Runs after the relay pulse, so the door has already
                                        ' opened whatever this call does.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' Entry-type letter "E" sets state "D"; a blank es2 changes
                                    ' nothing.
                                    Case "E"
                                        ' Only one of the two calls can run, because resultado_an
                                        ' holds a single letter.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' 20-character blocked label; no relay is pulsed for door 2, but the
                            ' row is still inserted below.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 2.
                    Case 3
                        ' Door 3 uses estinip3, ipp3, rp3, segaper3 and es3 together with
                        ' ventcontrol slot 3; "1" in estinip3 means blocked.
                        If estinip3.Text <> "1" Then
                            ' Only Timer3 is enabled; the other door slots keep their state.
                            ventcontrol.Timer3.Enabled = True
                            ' Name written to usu3 before any photo work.
                            ventcontrol.usu3.Text = nom_usu_term5
                            ' An exception inside this Try clears img3 only; the relay and the
                            ' insert still follow.
                            Try
                                ' no_Foto "1" skips the load and keeps the earlier img3 picture.
                                If My.Settings.no_Foto <> "1" Then
                                    ' Same image source imagen_u_t_5 as every other door.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img3) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Prevents an older user's photo from appearing next to this name.
                                ventcontrol.img3.Image = Nothing
                            End Try
                            ' Example trace: ipp3 "1", rp3 "4", segaper3 "2" lead to
                            ' KBIOMAXctl1.ActivateRelay(3, 20); a door can drive a relay on any of
                            ' the fifteen controllers, not only the one with its own number.
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp3.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 2
                            If ipp3.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 3
                            If ipp3.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 4
                            If ipp3.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 5
                            If ipp3.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 6
                            If ipp3.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 7
                            If ipp3.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 8
                            If ipp3.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 9
                            If ipp3.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 10
                            If ipp3.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 11
                            If ipp3.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 12
                            If ipp3.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 13
                            If ipp3.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 14
                            If ipp3.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'Activar Relé 15
                            If ipp3.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' With act_antipassback "1" and puerta5 = 3, resultado_an becomes
                                ' es3.Text; no other label can match inside Case 3.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    ' Door 3's entry/exit letter is read from es3 here.
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" on door 3 sets the user's state to "F".
                                    Case "S"
                                        ' State keyed by id_usu_term5, which is still intact at
                                        ' this point.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" on door 3 sets the state to "D".
                                    Case "E"
                                        ' Any letter other than "S" or "E" skips both calls.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Fixed-width label; Mid later keeps all 20 characters, which are the
                            ' label alone.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 3
                    Case 4
                        ' Door 4 block; estinip4 "1" blocks it, and any other text opens it.
                        If estinip4.Text <> "1" Then
                            ' Timer4 belongs to ventcontrol slot 4 only.
                            ventcontrol.Timer4.Enabled = True
                            ' usu4 shows the name even without a photo.
                            ventcontrol.usu4.Text = nom_usu_term5
                            ' Photo failures are caught here and never reach the outer flow.
                            Try
                                ' Setting no_Foto to "1" leaves img4 as it was.
                                If My.Settings.no_Foto <> "1" Then
                                    ' Loads imagen_u_t_5 into img4.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img4) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Failure path: img4 emptied.
                                ventcontrol.img4.Image = Nothing
                            End Try
                            ' Trace: ipp4 "7", rp4 "2", segaper4 "5" run
                            ' KBIOMAXctl7.ActivateRelay(1, 50). A blank segaper4 gives Val = 0 and
                            ' passes 0 as the second argument.
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp4.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 2
                            If ipp4.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 3
                            If ipp4.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 4
                            If ipp4.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 5
                            If ipp4.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 6
                            If ipp4.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 7
                            If ipp4.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 8
                            If ipp4.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 9
                            If ipp4.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 10
                            If ipp4.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 11
                            If ipp4.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 12
                            If ipp4.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 13
                            If ipp4.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 14
                            If ipp4.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'Activar Relé 15
                            If ipp4.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' Inside Case 4, only label "4" matches, so resultado_an =
                                ' es4.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    ' Door 4's letter.
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" on door 4 leads to state "F".
                                    Case "S"
                                        ' The user is identified by id_usu_term5, not by name.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" on door 4 leads to state "D".
                                    Case "E"
                                        ' Runs after the relay call.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 4 still produces a logged row, with "Puerta Bloqueada,
                            ' " as its result.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 4
                    Case 5
                        ' Door 5, which is also the default for a door request that came with
                        ' puerta5 = 0 (see the Do While above).
                        If estinip5.Text <> "1" Then
                            ' Timer5 enabled for slot 5.
                            ventcontrol.Timer5.Enabled = True
                            ' Name into usu5.
                            ventcontrol.usu5.Text = nom_usu_term5
                            ' Guarded photo load for slot 5.
                            Try
                                ' no_Foto "1" skips the load and keeps img5 as is.
                                If My.Settings.no_Foto <> "1" Then
                                    ' Loads the terminal-5 user image into img5.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img5) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' img5 cleared when the load throws.
                                ventcontrol.img5.Image = Nothing
                            End Try
                            ' Trace: ipp5 "5", rp5 "1", segaper5 "6" give
                            ' KBIOMAXctl5.ActivateRelay(0, 60). ipp5 "05" matches none of the
                            ' literals, because the comparison is on text.
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp5.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 2
                            If ipp5.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 3
                            If ipp5.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 4
                            If ipp5.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 5
                            If ipp5.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 6
                            If ipp5.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 7
                            If ipp5.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 8
                            If ipp5.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 9
                            If ipp5.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 10
                            If ipp5.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 11
                            If ipp5.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 12
                            If ipp5.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 13
                            If ipp5.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 14
                            If ipp5.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'Activar Relé 15
                            If ipp5.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' For door 5, only Case "5" sets resultado_an, from es5.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    ' The letter for door 5.
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" leads to state "F" for id_usu_term5.
                                    Case "S"
                                        ' Written before the tail can clear id_usu_term5.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" leads to state "D".
                                    Case "E"
                                        ' Both branches run only when act_antipassback is "1".
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 5: no relay, no ventcontrol slot, but still a row and a
                            ' display message.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 5
                    Case 6
                        ' Door 6 block, driven by estinip6, ipp6, rp6, segaper6 and es6.
                        If estinip6.Text <> "1" Then
                            ' Timer6 of ventcontrol, not the form's own Timer6 that the tail
                            ' enables.
                            ventcontrol.Timer6.Enabled = True
                            ' Name into usu6.
                            ventcontrol.usu6.Text = nom_usu_term5
                            ' The photo error is contained here.
                            Try
                                ' Photo skipped when no_Foto is "1".
                                If My.Settings.no_Foto <> "1" Then
                                    ' imagen_u_t_5 loaded into img6.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img6) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Clear img6 on error.
                                ventcontrol.img6.Image = Nothing
                            End Try
                            ' Trace: ipp6 "10", rp6 "3", segaper6 "1" call
                            ' KBIOMAXctl10.ActivateRelay(2, 10). The multiplication by ten is
                            ' applied to Val's result, so segaper6 "1.5" gives 15.
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp6.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 2
                            If ipp6.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 3
                            If ipp6.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 4
                            If ipp6.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 5
                            If ipp6.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 6
                            If ipp6.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 7
                            If ipp6.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 8
                            If ipp6.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 9
                            If ipp6.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 10
                            If ipp6.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 11
                            If ipp6.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 12
                            If ipp6.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 13
                            If ipp6.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 14
                            If ipp6.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'Activar Relé 15
                            If ipp6.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' Inside Case 6 only label "6" matches, so the letter comes from
                                ' es6.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    ' Door 6's letter source.
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" leads to "F".
                                    Case "S"
                                        ' The update targets id_usu_term5.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" leads to "D".
                                    Case "E"
                                        ' Other letters change nothing.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' 20-character blocked label for door 6.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 6
                    Case 7
                        ' Door 7 block.
                        If estinip7.Text <> "1" Then
                            ' Enables slot 7's timer on ventcontrol.
                            ventcontrol.Timer7.Enabled = True
                            ' Name into usu7.
                            ventcontrol.usu7.Text = nom_usu_term5
                            ' Failure to load the photo does not stop the opening.
                            Try
                                ' no_Foto "1" keeps img7's last image.
                                If My.Settings.no_Foto <> "1" Then
                                    ' Load into img7.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img7) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Clear img7 on failure.
                                ventcontrol.img7.Image = Nothing
                            End Try
                            ' Trace: ipp7 "2", rp7 "2", segaper7 "8" lead to
                            ' KBIOMAXctl2.ActivateRelay(1, 80); the value returned by each call
                            ' goes into ret.
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp7.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 2
                            If ipp7.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 3
                            If ipp7.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 4
                            If ipp7.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 5
                            If ipp7.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 6
                            If ipp7.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 7
                            If ipp7.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 8
                            If ipp7.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 9
                            If ipp7.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 10
                            If ipp7.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 11
                            If ipp7.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 12
                            If ipp7.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 13
                            If ipp7.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 14
                            If ipp7.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'Activar Relé 15
                            If ipp7.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' In Case 7, resultado_an = es7.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    ' Door 7's letter.
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" leads to "F".
                                    Case "S"
                                        ' Keyed by id_usu_term5.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" leads to "D".
                                    Case "E"
                                        ' Reached only with antipassback enabled.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 7 logs the blocked label.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 7
                    Case 8
                        ' Door 8 block.
                        If estinip8.Text <> "1" Then
                            ' Slot 8 timer.
                            ventcontrol.Timer8.Enabled = True
                            ' Name into usu8.
                            ventcontrol.usu8.Text = nom_usu_term5
                            ' Photo guarded.
                            Try
                                ' Skip when no_Foto is "1".
                                If My.Settings.no_Foto <> "1" Then
                                    ' Load into img8.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img8) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Clear on failure.
                                ventcontrol.img8.Image = Nothing
                            End Try
                            ' Trace: ipp8 "15", rp8 "4", segaper8 "2" call
                            ' KBIOMAXctl15.ActivateRelay(3, 20).
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp8.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 2
                            If ipp8.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 3
                            If ipp8.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 4
                            If ipp8.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 5
                            If ipp8.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 6
                            If ipp8.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 7
                            If ipp8.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 8
                            If ipp8.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 9
                            If ipp8.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 10
                            If ipp8.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 11
                            If ipp8.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 12
                            If ipp8.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 13
                            If ipp8.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 14
                            If ipp8.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'Activar Relé 15
                            If ipp8.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' In Case 8, resultado_an = es8.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    ' Door 8's letter.
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" leads to "F".
                                    Case "S"
                                        ' Updates id_usu_term5's state.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" leads to "D".
                                    Case "E"
                                        ' Any other es8 value leaves the state alone.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 8 label.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 8
                    Case 9
                        ' Door 9 block.
                        If estinip9.Text <> "1" Then
                            ' Slot 9 timer.
                            ventcontrol.Timer9.Enabled = True
                            ' Name into usu9.
                            ventcontrol.usu9.Text = nom_usu_term5
                            ' Photo guarded.
                            Try
                                ' Skip when no_Foto is "1".
                                If My.Settings.no_Foto <> "1" Then
                                    ' Load into img9.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img9) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Clear on failure.
                                ventcontrol.img9.Image = Nothing
                            End Try
                            ' Trace: ipp9 "9", rp9 "1", segaper9 "3" give
                            ' KBIOMAXctl9.ActivateRelay(0, 30). rp9 "0" would pass -1.
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp9.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 2
                            If ipp9.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 3
                            If ipp9.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 4
                            If ipp9.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 5
                            If ipp9.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 6
                            If ipp9.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 7
                            If ipp9.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 8
                            If ipp9.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 9
                            If ipp9.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 10
                            If ipp9.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 11
                            If ipp9.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 12
                            If ipp9.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 13
                            If ipp9.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 14
                            If ipp9.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'Activar Relé 15
                            If ipp9.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' In Case 9, resultado_an = es9.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    ' Door 9's letter.
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" leads to "F".
                                    Case "S"
                                        ' Keyed by id_usu_term5.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" leads to "D".
                                    Case "E"
                                        ' Only one of the two runs.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 9 label.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 9
                    Case 10
                        ' Door 10 block; door numbers from here on are two digits, and the outer
                        ' Case compares them numerically.
                        If estinip10.Text <> "1" Then
                            ' Slot 10 timer.
                            ventcontrol.Timer10.Enabled = True
                            ' Name into usu10.
                            ventcontrol.usu10.Text = nom_usu_term5
                            ' Photo guarded.
                            Try
                                ' Skip when no_Foto is "1".
                                If My.Settings.no_Foto <> "1" Then
                                    ' Load into img10.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img10) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Clear on failure.
                                ventcontrol.img10.Image = Nothing
                            End Try
                            ' Trace: ipp10 "4", rp10 "2", segaper10 "5" call
                            ' KBIOMAXctl4.ActivateRelay(1, 50).
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp10.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 2
                            If ipp10.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 3
                            If ipp10.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 4
                            If ipp10.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 5
                            If ipp10.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 6
                            If ipp10.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 7
                            If ipp10.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 8
                            If ipp10.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 9
                            If ipp10.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 10
                            If ipp10.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 11
                            If ipp10.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 12
                            If ipp10.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 13
                            If ipp10.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 14
                            If ipp10.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'Activar Relé 15
                            If ipp10.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' In Case 10, label "10" is compared as text, so resultado_an =
                                ' es10.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    ' Door 10's letter.
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" leads to "F".
                                    Case "S"
                                        ' Keyed by id_usu_term5.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" leads to "D".
                                    Case "E"
                                        ' No call for other letters.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 10 label.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 10
                    Case 11
                        ' Door 11 block.
                        If estinip11.Text <> "1" Then
                            ' Slot 11 timer.
                            ventcontrol.Timer11.Enabled = True
                            ' Name into usu11.
                            ventcontrol.usu11.Text = nom_usu_term5
                            ' Photo guarded.
                            Try
                                ' Skip when no_Foto is "1".
                                If My.Settings.no_Foto <> "1" Then
                                    ' Load into img11.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img11) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Clear on failure.
                                ventcontrol.img11.Image = Nothing
                            End Try
                            ' Trace: ipp11 "11", rp11 "3", segaper11 "2" give
                            ' KBIOMAXctl11.ActivateRelay(2, 20).
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp11.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 2
                            If ipp11.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 3
                            If ipp11.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 4
                            If ipp11.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 5
                            If ipp11.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 6
                            If ipp11.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 7
                            If ipp11.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 8
                            If ipp11.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 9
                            If ipp11.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 10
                            If ipp11.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 11
                            If ipp11.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 12
                            If ipp11.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 13
                            If ipp11.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 14
                            If ipp11.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'Activar Relé 15
                            If ipp11.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' In Case 11, resultado_an = es11.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    ' Door 11's letter.
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" leads to "F".
                                    Case "S"
                                        ' Keyed by id_usu_term5.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" leads to "D".
                                    Case "E"
                                        ' Only with antipassback on.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 11 label.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 11
                    Case 12
                        ' Door 12 block.
                        If estinip12.Text <> "1" Then
                            ' Slot 12 timer.
                            ventcontrol.Timer12.Enabled = True
                            ' Name into usu12.
                            ventcontrol.usu12.Text = nom_usu_term5
                            ' Photo guarded.
                            Try
                                ' Skip when no_Foto is "1".
                                If My.Settings.no_Foto <> "1" Then
                                    ' Load into img12.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img12) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Clear on failure.
                                ventcontrol.img12.Image = Nothing
                            End Try
                            ' Trace: ipp12 "6", rp12 "1", segaper12 "10" call
                            ' KBIOMAXctl6.ActivateRelay(0, 100).
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp12.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 2
                            If ipp12.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 3
                            If ipp12.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 4
                            If ipp12.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 5
                            If ipp12.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 6
                            If ipp12.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 7
                            If ipp12.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 8
                            If ipp12.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 9
                            If ipp12.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 10
                            If ipp12.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 11
                            If ipp12.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 12
                            If ipp12.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 13
                            If ipp12.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 14
                            If ipp12.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'Activar Relé 15
                            If ipp12.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' In Case 12, resultado_an = es12.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    ' Door 12's letter.
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" leads to "F".
                                    Case "S"
                                        ' Keyed by id_usu_term5.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" leads to "D".
                                    Case "E"
                                        ' Only one branch runs.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 12 label.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 12
                    Case 13
                        ' Door 13 block.
                        If estinip13.Text <> "1" Then
                            ' Slot 13 timer.
                            ventcontrol.Timer13.Enabled = True
                            ' Name into usu13.
                            ventcontrol.usu13.Text = nom_usu_term5
                            ' Photo guarded.
                            Try
                                ' Skip when no_Foto is "1".
                                If My.Settings.no_Foto <> "1" Then
                                    ' Load into img13.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img13) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Clear on failure.
                                ventcontrol.img13.Image = Nothing
                            End Try
                            ' Trace: ipp13 "13", rp13 "2", segaper13 "1" give
                            ' KBIOMAXctl13.ActivateRelay(1, 10).
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp13.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 2
                            If ipp13.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 3
                            If ipp13.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 4
                            If ipp13.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 5
                            If ipp13.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 6
                            If ipp13.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 7
                            If ipp13.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 8
                            If ipp13.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 9
                            If ipp13.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 10
                            If ipp13.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 11
                            If ipp13.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 12
                            If ipp13.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 13
                            If ipp13.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 14
                            If ipp13.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'Activar Relé 15
                            If ipp13.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' In Case 13, resultado_an = es13.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    ' Door 13's letter.
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" leads to "F".
                                    Case "S"
                                        ' Keyed by id_usu_term5.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" leads to "D".
                                    Case "E"
                                        ' Other letters change nothing.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 13 label.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 13
                    Case 14
                        ' Door 14 block.
                        If estinip14.Text <> "1" Then
                            ' Slot 14 timer.
                            ventcontrol.Timer14.Enabled = True
                            ' Name into usu14.
                            ventcontrol.usu14.Text = nom_usu_term5
                            ' Photo guarded.
                            Try
                                ' Skip when no_Foto is "1".
                                If My.Settings.no_Foto <> "1" Then
                                    ' Load into img14.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img14) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Clear on failure.
                                ventcontrol.img14.Image = Nothing
                            End Try
                            ' Trace: ipp14 "8", rp14 "4", segaper14 "3" call
                            ' KBIOMAXctl8.ActivateRelay(3, 30).
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp14.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 2
                            If ipp14.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 3
                            If ipp14.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 4
                            If ipp14.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 5
                            If ipp14.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 6
                            If ipp14.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 7
                            If ipp14.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 8
                            If ipp14.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 9
                            If ipp14.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 10
                            If ipp14.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 11
                            If ipp14.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 12
                            If ipp14.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 13
                            If ipp14.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 14
                            If ipp14.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'Activar Relé 15
                            If ipp14.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' In Case 14, resultado_an = es14.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    ' Door 14's letter.
                                    Case "14"
                                        resultado_an = es14.Text
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" leads to "F".
                                    Case "S"
                                        ' Keyed by id_usu_term5.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" leads to "D".
                                    Case "E"
                                        ' Only with antipassback on.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 14 label.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 14
                    Case 15
                        ' Door 15, the last door these cases cover; 16 and above go to Case Else.
                        If estinip15.Text <> "1" Then
                            ' Slot 15 timer.
                            ventcontrol.Timer15.Enabled = True
                            ' Name into usu15.
                            ventcontrol.usu15.Text = nom_usu_term5
                            ' Photo guarded.
                            Try
                                ' Skip when no_Foto is "1".
                                If My.Settings.no_Foto <> "1" Then
                                    ' Load into img15.
                                    Bytes_imagen(imagen_u_t_5, "imagen", ventcontrol.img15) 'Cargamos la Imagen del Usuario
                                End If
                            Catch ex As Exception
                                ' Clear on failure.
                                ventcontrol.img15.Image = Nothing
                            End Try
                            ' Trace: ipp15 "1", rp15 "1", segaper15 "4" call
                            ' KBIOMAXctl1.ActivateRelay(0, 40).
                            resultado5 = "Apertura Concedida, " + nom_usu_term5
                            'Salida por pantalla del resultado de la llamada.
                            'Activar Relé 1
                            If ipp15.Text = "1" Then ret = KBIOMAXctl1.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 2
                            If ipp15.Text = "2" Then ret = KBIOMAXctl2.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 3
                            If ipp15.Text = "3" Then ret = KBIOMAXctl3.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 4
                            If ipp15.Text = "4" Then ret = KBIOMAXctl4.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 5
                            If ipp15.Text = "5" Then ret = KBIOMAXctl5.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 6
                            If ipp15.Text = "6" Then ret = KBIOMAXctl6.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 7
                            If ipp15.Text = "7" Then ret = KBIOMAXctl7.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 8
                            If ipp15.Text = "8" Then ret = KBIOMAXctl8.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 9
                            If ipp15.Text = "9" Then ret = KBIOMAXctl9.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 10
                            If ipp15.Text = "10" Then ret = KBIOMAXctl10.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 11
                            If ipp15.Text = "11" Then ret = KBIOMAXctl11.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 12
                            If ipp15.Text = "12" Then ret = KBIOMAXctl12.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 13
                            If ipp15.Text = "13" Then ret = KBIOMAXctl13.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 14
                            If ipp15.Text = "14" Then ret = KBIOMAXctl14.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'Activar Relé 15
                            If ipp15.Text = "15" Then ret = KBIOMAXctl15.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                            'ANTIPASSBACK
                            If My.Settings.act_antipassback = "1" Then
                                ' In Case 15, resultado_an = es15.Text.
                                Select Case puerta5
                                    Case "1"
                                        resultado_an = es1.Text
                                    Case "2"
                                        resultado_an = es2.Text
                                    Case "3"
                                        resultado_an = es3.Text
                                    Case "4"
                                        resultado_an = es4.Text
                                    Case "5"
                                        resultado_an = es5.Text
                                    Case "6"
                                        resultado_an = es6.Text
                                    Case "7"
                                        resultado_an = es7.Text
                                    Case "8"
                                        resultado_an = es8.Text
                                    Case "9"
                                        resultado_an = es9.Text
                                    Case "10"
                                        resultado_an = es10.Text
                                    Case "11"
                                        resultado_an = es11.Text
                                    Case "12"
                                        resultado_an = es12.Text
                                    Case "13"
                                        resultado_an = es13.Text
                                    Case "14"
                                        resultado_an = es14.Text
                                    ' Door 15's letter.
                                    Case "15"
                                        resultado_an = es15.Text
                                End Select
                                'SE MIRARA A CUAL ESTADO DEBE CAMBIAR DEL ANTIPASSBACK
                                Select Case resultado_an
                                    ' "S" leads to "F".
                                    Case "S"
                                        ' Keyed by id_usu_term5.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "F")
                                    ' "E" leads to "D".
                                    Case "E"
                                        ' Only one branch runs.
                                        CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term5, "D")
                                End Select
                            End If
                        Else
                            ' Blocked door 15 label.
                            resultado5 = "Puerta Bloqueada,   " + nom_usu_term5
                        End If
                ''Fin caso 15
                    Case Else
                        ' A door number outside 1 to 15 (for example 16 or negative) pulses
                        ' nothing and touches no ventcontrol slot, but the row is still inserted
                        ' with "Puerta Erronea,     ", which is exactly 20 characters.
                        resultado5 = "Puerta Erronea,     " + nom_usu_term5
                End Select

            ' The insert below runs after every door case, whether the door was opened, blocked or
            ' invalid.
            Dim fecha As String
            ' Now is read once, so the fecha and hora columns come from the same instant; the
            ' status texts below call Now again.
            Dim ahora As Date = Now
            ' Year, month and day with a four-digit year. In .NET format strings "/" is the
            ' current culture's date separator, so the stored text follows the machine's regional
            ' settings.
            fecha = Format$(ahora.Date, "yyyy/MM/dd")
            ' Holds the part of resultado5 that fits the Resultado column.
            Dim resultado_acceso As String

            ' Keeps the first 20 characters. Every door label is padded to exactly 20, so
            ' "Apertura Concedida, U1" is stored as "Apertura Concedida, " and the name goes into
            ' the usuario column instead.
            resultado_acceso = Mid(resultado5, 1, 20)

            ' The connection is shared with the rest of the form, so it is closed first to let
            ' Open start from a closed state.
            If Not dbCon Is Nothing Then dbCon.Close()
            ' Declared here and created inside the Try, so any failure from Open through
            ' ExecuteNonQuery lands in the same Catch.
            Dim command As MySqlCommand
            ' An exception is reported with level "0" and the method carries on, so a lost
            ' database row never stops the display and reset steps below.
            Try
                ' Opens the form-wide dbCon, which was closed just before.
                dbCon.Open()
                ' A new command for each call; it is not shared with other code.
                command = New MySqlCommand()
                ' Values are bound through @ parameters, so names and result texts go in as data
                ' rather than being pasted into the SQL text.
                command.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                ' codusuario takes id_usu_term5 before the tail may clear it to "----".
                command.Parameters.AddWithValue("@codusuario", id_usu_term5)
                ' The full user name goes here, since Resultado holds only the 20-character label.
                command.Parameters.AddWithValue("@usuario", nom_usu_term5)
                ' Date text built above.
                command.Parameters.AddWithValue("@fecha", fecha)
                ' TimeSpan.ToString gives hh:mm:ss and adds seven fraction digits when they are
                ' non-zero, e.g. 14:05:09.1234567.
                command.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                ' Door number as text, e.g. "5" when the request came with puerta5 = 0.
                command.Parameters.AddWithValue("@puerta", CStr(puerta5))
                ' The truncated label from above.
                command.Parameters.AddWithValue("@resultado", resultado_acceso)
                ' Plain SQL text, not a stored procedure.
                command.CommandType = CommandType.Text
                ' Binds the command to the connection opened above.
                command.Connection = dbCon
                ' Inserts one accesos row per door event in this branch.
                command.ExecuteNonQuery()
            Catch ex As Exception
                ' The exception text goes to the same notification helper the tail uses, with
                ' level "0" instead of the "1" used for normal events.
                insertar_notificacion("ShowWelcome5 - " & ex.ToString, "0")
            End Try
            ' Runs whether the insert worked or not, so the shared connection is closed again
            ' after each event.
            dbCon.Close()
            ' The status bar shows the full resultado5, including the name, rather than the
            ' 20-character stored label.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta5 & " por " & nom_usu_term5 & " a las " & Now & ", resultado: " & resultado5
            ' The balloon title and text are updated even when balloons are turned off, so they
            ' always hold the latest event.
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            ' Same wording as the status bar, without the "Ultimo Acceso:" prefix.
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta5 & " por " & nom_usu_term5 & " a las " & Now & ", resultado: " & resultado5
            ' no_globos "1" suppresses only the popup; the texts above are already set.
            If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(10) 'Avisa mediante el globo del Icono de que se ha guardado un registro de acceso                 
        ElseIf num_menu_term_5 = "0,1,2,no" Then
            ' "ACCESO DENEGADO,    " is exactly 20 characters, so the stored Resultado is just
            ' this label. This branch does not apply the door-5 default, so puerta5 is logged as
            ' it arrived.
            resultado5 = "ACCESO DENEGADO,    " + nom_usu_term5
            ' Date and time follow the same one-read pattern as the door branch.
            Dim fecha As String
            Dim ahora As Date = Now
            ' Same culture-dependent year/month/day text as in the door branch.
            fecha = Format$(ahora.Date, "yyyy/MM/dd")
            Dim resultado_acceso As String

            ' Truncation leaves the padded denial label without the name.
            resultado_acceso = Mid(resultado5, 1, 20)

            ' Same close-then-open order as the door branch.
            If Not dbCon Is Nothing Then dbCon.Close()
            ' Unlike the door branch, the command is created before the Try, but the Catch still
            ' covers Open through ExecuteNonQuery.
            Dim command As MySqlCommand
            ' Created outside the Try; the open, the statement setup and the insert are guarded.
            command = New MySqlCommand()
            ' Failures are reported with level "0" and do not stop the display updates.
            Try
                ' Opens the shared connection after the forced close.
                dbCon.Open()
                ' Same accesos insert as the door branch, so both outcomes share one table layout.
                command.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                ' The denied user's id, taken before any reset.
                command.Parameters.AddWithValue("@codusuario", id_usu_term5)
                ' Full name of the denied user.
                command.Parameters.AddWithValue("@usuario", nom_usu_term5)
                ' Date text.
                command.Parameters.AddWithValue("@fecha", fecha)
                ' Time with optional fraction digits.
                command.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                ' May be "0" here, because no door default is applied for denials.
                command.Parameters.AddWithValue("@puerta", CStr(puerta5))
                ' The denial label.
                command.Parameters.AddWithValue("@resultado", resultado_acceso)
                ' Plain SQL text.
                command.CommandType = CommandType.Text
                ' Uses the shared connection.
                command.Connection = dbCon
                ' One row per denial.
                command.ExecuteNonQuery()
            Catch ex As Exception
                ' Error text with level "0".
                insertar_notificacion("ShowWelcome5 - " & ex.ToString, "0")
            End Try
            ' Closed again whatever the insert's outcome.
            dbCon.Close()
            ' Status bar gets the full denial text, including the name.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta5 & " por " & nom_usu_term5 & " a las " & Now & ", resultado: " & resultado5
            ' Title updated even if balloons are off.
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            ' Balloon text mirrors the status bar.
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta5 & " por " & nom_usu_term5 & " a las " & Now & ", resultado: " & resultado5
            ' Popup shown unless no_globos is "1".
            If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(10) 'Avisa mediante el globo del Icono de que se ha guardado un registro de acceso                 
        End If
        ' Set to 10 for every code that reaches here, that is, every code except "0,0,2,1".
        tTOutFinMis = 10
        ' With a name, the card is filled from the user's data; without one, only the access code
        ' cod_acc_term_5 is shown and the other card fields keep their previous values.
        If nom_usu_term5 <> "" Then
            ' Name on the ult_Acceso card.
            ult_Acceso.usu_e.Text = nom_usu_term5 'nombre del usuario
            ' Uses the current time, not the ahora stored in the database row.
            ult_Acceso.fecha_E.Text = Now 'fecha
            ' Mirror of the name on this form's own label.
            usu_e.Text = nom_usu_term5 'nombre del usuario
            ' Shows desc5, this terminal's description text.
            ult_Acceso.t_e.Text = desc5.Text
            ' With a door set the type shown is "Acceso", as tipo_mostrar gets below.
            ult_Acceso.tipo_e.Text = If(puerta5 <> "0" And puerta5 <> 0, "Acceso", tipo5)
            ' Photo failure is caught here and does not reach the rest of the tail.
            Try
                ' With no_Foto "1", foto_e keeps its earlier picture.
                If My.Settings.no_Foto <> "1" Then
                    ' A photo that fails to load only blanks foto_e; the fields already filled
                    ' stay as set.
                    Bytes_imagen(imagen_u_t_5, "imagen", ult_Acceso.foto_e) 'imagen del usuario
                End If
            Catch
                ' Blank on failure instead of showing an older user's photo.
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else
            ' The access code replaces the missing name on the card.
            ult_Acceso.usu_e.Text = cod_acc_term_5 'mejora
            ' Same code mirrored on this form's label.
            usu_e.Text = cod_acc_term_5 'mejora
        End If
        ' Both comparisons always run (And does not short-circuit); puerta5 counts as no door when
        ' it equals "0" or 0. In the "0,1,2,si" branch a zero door was already replaced by 5, so
        ' that branch always takes this first path.
        If puerta5 <> "0" And puerta5 <> 0 Then
            ' A door set with an empty resultado5 can only come from a code that builds no text,
            ' for example an unmatched code.
            If resultado5 <> "" Then
                ' Example: door 3 opened for U1 gives "Puerta Nº 3 resultado: Apertura Concedida,
                ' U1".
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta5 & " resultado: " & resultado5
            Else
                ' When a door is set but no result text was built, the card shows the denial
                ' wording instead of a blank.
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta5 & " resultado: " & "ACCESO DENEGADO"
            End If
        Else
            ' Without a door, the clock-in or incident text is shown as built, for example "ST N3:
            ' U1".
            ult_Acceso.datos_e.Text = resultado5
        End If
        ' Called after the ult_Acceso card is filled and before the *_mostrar fields below are
        ' refreshed.
        reubicacion_De_Datos()
        ' May be empty, when only an access code was read.
        usu_mostrar = nom_usu_term5
        ' Same door test as above, repeated so the *_mostrar fields agree with the card.
        If puerta5 <> "0" And puerta5 <> 0 Then
            ' tipo5 becomes "Acceso" here so that tipo_mostrar and tipo5_ant below pick it up.
            tipo5 = "Acceso"
            ' Same empty-result fallback as the card.
            If resultado5 <> "" Then
                ' Same wording as datos_e.
                datos_mostrar = "Puerta Nº " & puerta5 & " resultado: " & resultado5
            Else
                ' Denial fallback for the *_mostrar copy.
                datos_mostrar = "Puerta Nº " & puerta5 & " resultado: " & "ACCESO DENEGADO"
            End If
        Else
            ' Raw text when no door is involved.
            datos_mostrar = resultado5
        End If
        ' Current time, read again.
        fecha_mostrar = Now
        ' Terminal description copied along with the data.
        term_mostrar = desc5.Text
        ' "Acceso" when a door was set, otherwise whatever tipo5 held on entry.
        tipo_mostrar = tipo5
        ' Keeps the user's image data alongside the texts.
        imagen_mostrar = imagen_u_t_5
        ' Skips the write for an empty or Nothing result.
        If resultado5 <> "" Then
            ' Always writes to controller 5, whichever controller pulsed the relay, and sends the
            ' full text with the name; 35 and 2 are passed as they are.
            ret = KBIOMAXctl5.WriteDisplay2(resultado5, 35, 2)
        End If
        ' Captures "Acceso" or the entry value before the reset below, for the id-clearing test.
        Dim tipo5_ant As String = tipo5
        ' Resets the event type so the next read is treated as a clock-in unless a door is set
        ' again.
        tipo5 = "Fichaje"
        ' Clears the door so the next read does not inherit it.
        puerta5 = "0"
        ' seg_fich5 "1" leaves num_menu_term_5, id_usu_term5 and Timer6 untouched, so the next
        ' read continues in the same menu state; the "0,2,2,2,si" code forced "0" above to avoid
        ' that.
        If seg_fich5 <> "1" Then
            ' Returns the menu state to "0".
            num_menu_term_5 = "0"
            ' The form's own Timer6, distinct from ventcontrol.Timer6 used by door 6.
            Timer6.Enabled = True
            ' Keeps the user id only when tt5.Text is "2" and the event was a door access; both
            ' must hold.
            If tt5.Text = "2" And tipo5_ant = "Acceso" Then
                ''sin clave
            Else
                ' Any other case clears the id to "----", so a later event cannot reuse it; the
                ' antipassback and accesos writes above have already used the real id.
                id_usu_term5 = "----"
            End If
        Else
        End If
        'Es realmente importante establecer la puerta a 0 si no se quiere que el acceso posterior
        'a la GarriNoPRO sea registrado como acceso
        tipo5 = "Fichaje"
        ' Ends with puerta5 at "0" on every path that reaches here.
        puerta5 = "0"
        ' Logs every completed event with level "1", combining the shown data and the raw result,
        ' e.g. "Terminal 5 - Puerta Nº 3 resultado: Apertura Concedida, U1 - Apertura Concedida,
        ' U1".
        insertar_notificacion("Terminal 5 - " & datos_mostrar & " - " & resultado5, "1")
        'FIN mostrado de datos
    End Sub
End Class
