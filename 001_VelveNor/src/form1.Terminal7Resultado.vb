' Handles the outcome of a user identification at terminal 7 of a door-access and time-clock
' system. It reads the menu state and the door number that other code has left in shared form
' fields (num_menu_term_7, puerta7, nom_usu_term7, id_usu_term7, imagen_u_t_7). From these it
' builds a short result message. For granted door openings it pulses a relay on one of fifteen
' controller controls, optionally updates antipassback state, and logs the attempt to the accesos
' table through dbCon3. It then pushes the result to the last-access window, the status bar, a
' tray balloon and terminal 7's display. Finally it resets the shared per-terminal state so the
' next identification starts clean.
Imports VelveNor.Comunes
Imports VelveNor.Conexiones
Imports VelveNor.sqls
Imports VelveNor.SDKCOM
Imports VelveNor.NGRANDE
Imports System.Management
Imports System.Web.Mail.MailMessage
Imports MySql.Data.MySqlClient
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Web
Imports System.Data
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has no return value; it works entirely through side effects on shared form state, the
    ''' control window, the database and the hardware controls. num_menu_term_7 must already hold
    ''' the menu path reached at terminal 7, and puerta7 the door number as text, before this runs.
    ''' The sUserName argument is not read; the user data comes from the _term7 fields. After the
    ''' main branch, a common tail refreshes ult_Acceso and the *_mostrar fields, writes to the
    ''' display and resets puerta7, tipo7 and possibly num_menu_term_7.
    ''' </summary>
    Private Sub ShowWelcome7(ByVal sUserName As String)
        ' Receives the byte returned by every ActivateRelay and WriteDisplay2 call below; each
        ' call overwrites the previous value.
        Dim b As Byte
        Dim StrResp As String
        ' Date of the attempt as text, filled only on the two branches that insert into accesos
        ' and passed there as the @fecha parameter.
        Dim fecha As String
        ' One holder per door block for the door's text read from the matching es control during
        ' the antipassback step; each door branch uses only its own variable.
        Dim estado1, estado2, estado3, estado4, estado5, estado6, estado7, estado8, estado9, estado10, estado11, estado12, estado13, estado14, estado15 As String

        ' The menu path string selects one of several outcomes, compared as exact text. "0,0,2,1"
        ' returns at once, so none of the tail below runs: tTOutFinMis, ult_Acceso, the display,
        ' and the resets of puerta7, tipo7 and num_menu_term_7 all stay as they were. A path that
        ' matches no branch leaves StrResp as Nothing, and the tail then treats it as an empty
        ' string.
        If (num_menu_term_7 = "0,0,2,1") Then
            '>>Modo Fichaje Empresa 
            Exit Sub
        ElseIf (num_menu_term_7 = "0,0,2,1,1") Then
            '>>Estudio fecha caducidad tarjeta--Sin Puertas


            StrResp = estinciden_term7 & " Inci N" & inci_term7 & ": " & nom_usu_term7

        ElseIf (num_menu_term_7 = "0,0b,2,1,1") Then
            '>>Estudio fecha caducidad tarjeta--Sin Puertas


            StrResp = estinciden_term7 & " N" & inci_term7 & ": " & nom_usu_term7

        ElseIf (num_menu_term_7 = "0,2,1") Then
            '>>Mostrar usuarios 

            StrResp = tiempo_fichaje_term7 & " " & Estado7 & ": " & nom_usu_term7

        ElseIf (num_menu_term_7 = "0,2,2,2,si") Then
            '>>Mostrar usuarios 
            StrResp = tiempo_fichaje_term7 & " " & Estado7 & ": " & nom_usu_term7
            ' Setting seg_fich7 to "0" makes the check near the end take the reset branch, which
            ' returns num_menu_term_7 to "0" and enables Timer13.
            seg_fich7 = "0"
        ElseIf (num_menu_term_7 = "0,1,2,si") Then
            'Numero de puerta a abrir
            While puerta7 = "0"
                puerta7 = "7"
            End While
            ' Each of the fifteen door blocks follows the same pattern. The block checks the
            ' door's estinip lock box, starts the door's timer and fills the user and photo on
            ' ventcontrol, and sets the grant message. It then fires the relay on whichever
            ' controller the door's ipp box names and, if antipassback is on, updates the user's
            ' state. Any door number outside "1" to "15" falls to the final Else as "Puerta
            ' Erronea".
            If puerta7 = "1" Then
                ' Door 1 is treated as locked when estinip1 holds exactly "1". Any other text,
                ' including empty, lets the opening proceed; a locked door only gets the "Puerta
                ' Bloqueada" message and a log entry.
                If Not estinip1.Text = "1" Then
                    ' Enabling Timer1 on ventcontrol is paired with filling usu1 and img1 just
                    ' below, so the control window shows door 1's last opener.
                    ventcontrol.Timer1.Enabled = True
                    ventcontrol.usu1.Text = nom_usu_term7
                    Try
                        ' Photo loading is skipped when the no_Foto setting is "1"; any other
                        ' value, including empty, loads it.
                        If Not My.Settings.no_Foto = "1" Then
                            ' Loads the user's picture from imagen_u_t_7 into ventcontrol.img1. If
                            ' it throws, the Catch clears the picture box so a photo from an
                            ' earlier user is not left on display.
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img1)
                        End If
                    Catch ex As Exception
                        ventcontrol.img1.Image = Nothing
                    End Try
                    ' The message prefix "Apertura Concedida, " is exactly 20 characters, which
                    ' matters for the 20-character Resultado value logged below.
                    StrResp = "Apertura Concedida, " & nom_usu_term7
                    ' The ipp box names which of the fifteen controller controls drives door 1's
                    ' relay, as the text "1" to "15". Each If is independent rather than chained,
                    ' but the text can equal only one value, so at most one relay call runs. Text
                    ' outside that range fires no relay, while StrResp already says the opening
                    ' was granted.
                    If ipp1.Text = "1" Then
                        ' Val turns the relay text into a number and subtracts one, so rp1 "1"
                        ' selects relay 0 and rp1 "3" selects relay 2. An empty rp1 gives Val 0,
                        ' so -1 is passed. The second argument is ten times the number in segaper:
                        ' "3" gives 30 and "0.5" gives 5. Door 1 reads segaper without a digit,
                        ' while doors 2 to 15 read segaper2 to segaper15.
                        b = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If
                    If ipp1.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                    End If

                    ' Antipassback work runs only when the act_antipassback setting is exactly
                    ' "1". It runs after the relay call, so the relay fires even if the state
                    ' update below throws.
                    If My.Settings.act_antipassback = "1" Then
                        ' Maps the door number to its es box. Inside the door 1 block puerta7 is
                        ' already "1", so only the es1 case can match here.
                        Select Case (puerta7)
                            Case "1"
                                estado1 = es1.Text
                            Case "2"
                                estado1 = es2.Text
                            Case "3"
                                estado1 = es3.Text
                            Case "4"
                                estado1 = es4.Text
                            Case "5"
                                estado1 = es5.Text
                            Case "6"
                                estado1 = es6.Text
                            Case "7"
                                estado1 = es7.Text
                            Case "8"
                                estado1 = es8.Text
                            Case "9"
                                estado1 = es9.Text
                            Case "10"
                                estado1 = es10.Text
                            Case "11"
                                estado1 = es11.Text
                            Case "12"
                                estado1 = es12.Text
                            Case "13"
                                estado1 = es13.Text
                            Case "14"
                                estado1 = es14.Text
                            Case "15"
                                estado1 = es15.Text
                        End Select
                        ' An es value of "S" sets the user's state to "F", and "E" sets it to "D".
                        ' Any other text, including empty, leaves the user's antipassback state
                        ' unchanged.
                        Select Case (estado1)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If

                Else
                    ' Message for a locked door 1, padded to 20 characters up to the name, like
                    ' the other outcome prefixes. No timer, photo or relay work happens on this
                    ' path, but the attempt is still logged below.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "2" Then
                ' Door 2 repeats door 1's steps with its own controls. estinip2 locks it; Timer2,
                ' usu2 and img2 on ventcontrol show it; ipp2 picks the controller, rp2 the relay
                ' and segaper2 the duration.
                If Not estinip2.Text = "1" Then
                    ventcontrol.Timer2.Enabled = True
                    ventcontrol.usu2.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            ' Same photo handling as door 1, into img2. A throw from Bytes_imagen
                            ' is caught here, so photo problems never stop the relay call that
                            ' follows.
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img2)
                        End If
                    Catch ex As Exception
                        ventcontrol.img2.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7
                    If ipp2.Text = "1" Then
                        ' For door 2, with ipp2 "1", rp2 "2" and segaper2 "5", this calls
                        ' KBIOMAXctl1.ActivateRelay(1, 50).
                        b = KBIOMAXctl1.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If
                    If ipp2.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                    End If

                    ' Antipassback for door 2 reads es2 and uses the same "S" to "F" and "E" to
                    ' "D" mapping through estado2.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado2 = es1.Text
                            Case "2"
                                estado2 = es2.Text
                            Case "3"
                                estado2 = es3.Text
                            Case "4"
                                estado2 = es4.Text
                            Case "5"
                                estado2 = es5.Text
                            Case "6"
                                estado2 = es6.Text
                            Case "7"
                                estado2 = es7.Text
                            Case "8"
                                estado2 = es8.Text
                            Case "9"
                                estado2 = es9.Text
                            Case "10"
                                estado2 = es10.Text
                            Case "11"
                                estado2 = es11.Text
                            Case "12"
                                estado2 = es12.Text
                            Case "13"
                                estado2 = es13.Text
                            Case "14"
                                estado2 = es14.Text
                            Case "15"
                                estado2 = es15.Text
                        End Select
                        Select Case (estado2)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If

                Else
                    ' Locked-door message for door 2, chosen when estinip2 is "1".
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "3" Then
                ' Door 3 uses estinip3, Timer3, usu3, img3, ipp3, rp3 and segaper3 in the same
                ' way.
                If Not estinip3.Text = "1" Then
                    ventcontrol.Timer3.Enabled = True
                    ventcontrol.usu3.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img3)
                        End If
                    Catch ex As Exception
                        ventcontrol.img3.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7
                    If ipp3.Text = "1" Then
                        ' The door's relay number and duration come from rp3 and segaper3,
                        ' whichever controller ipp3 picks. For example, rp3 "4" with segaper3 "1"
                        ' sends relay 3 and 10.
                        b = KBIOMAXctl1.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If
                    If ipp3.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                    End If

                    ' Door 3 antipassback reads es3 into estado3. A blank es3 matches neither "S"
                    ' nor "E" and makes no state change.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado3 = es1.Text
                            Case "2"
                                estado3 = es2.Text
                            Case "3"
                                estado3 = es3.Text
                            Case "4"
                                estado3 = es4.Text
                            Case "5"
                                estado3 = es5.Text
                            Case "6"
                                estado3 = es6.Text
                            Case "7"
                                estado3 = es7.Text
                            Case "8"
                                estado3 = es8.Text
                            Case "9"
                                estado3 = es9.Text
                            Case "10"
                                estado3 = es10.Text
                            Case "11"
                                estado3 = es11.Text
                            Case "12"
                                estado3 = es12.Text
                            Case "13"
                                estado3 = es13.Text
                            Case "14"
                                estado3 = es14.Text
                            Case "15"
                                estado3 = es15.Text
                        End Select
                        Select Case (estado3)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")

                        End Select
                    End If

                Else
                    ' Locked-door message for door 3.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "4" Then
                ' Door 4 block, driven by estinip4, Timer4, usu4, img4, ipp4, rp4 and segaper4.
                If Not estinip4.Text = "1" Then
                    ventcontrol.Timer4.Enabled = True
                    ventcontrol.usu4.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img4)
                        End If
                    Catch ex As Exception
                        ventcontrol.img4.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7
                    If ipp4.Text = "1" Then
                        ' ipp4 selects among KBIOMAXctl1 to KBIOMAXctl15. With ipp4 "4" only the
                        ' KBIOMAXctl4 call below runs; with ipp4 "16" none of them do.
                        b = KBIOMAXctl1.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If
                    If ipp4.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                    End If

                    ' Antipassback for door 4 via es4 and estado4.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado4 = es1.Text
                            Case "2"
                                estado4 = es2.Text
                            Case "3"
                                estado4 = es3.Text
                            Case "4"
                                estado4 = es4.Text
                            Case "5"
                                estado4 = es5.Text
                            Case "6"
                                estado4 = es6.Text
                            Case "7"
                                estado4 = es7.Text
                            Case "8"
                                estado4 = es8.Text
                            Case "9"
                                estado4 = es9.Text
                            Case "10"
                                estado4 = es10.Text
                            Case "11"
                                estado4 = es11.Text
                            Case "12"
                                estado4 = es12.Text
                            Case "13"
                                estado4 = es13.Text
                            Case "14"
                                estado4 = es14.Text
                            Case "15"
                                estado4 = es15.Text
                        End Select
                        Select Case (estado4)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If
                Else
                    ' Locked-door message for door 4.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "5" Then
                ' Door 5 block, using estinip5, Timer5, usu5, img5, ipp5, rp5 and segaper5.
                If Not estinip5.Text = "1" Then
                    ventcontrol.Timer5.Enabled = True
                    ventcontrol.usu5.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img5)
                        End If
                    Catch ex As Exception
                        ventcontrol.img5.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7

                    If ipp5.Text = "1" Then
                        ' Relay index is rp5 minus one and duration is segaper5 times ten. For
                        ' example, "6" and "2" give 5 and 20.
                        b = KBIOMAXctl1.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If
                    If ipp5.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                    End If

                    ' Antipassback for door 5 via es5 and estado5.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado5 = es1.Text
                            Case "2"
                                estado5 = es2.Text
                            Case "3"
                                estado5 = es3.Text
                            Case "4"
                                estado5 = es4.Text
                            Case "5"
                                estado5 = es5.Text
                            Case "6"
                                estado5 = es6.Text
                            Case "7"
                                estado5 = es7.Text
                            Case "8"
                                estado5 = es8.Text
                            Case "9"
                                estado5 = es9.Text
                            Case "10"
                                estado5 = es10.Text
                            Case "11"
                                estado5 = es11.Text
                            Case "12"
                                estado5 = es12.Text
                            Case "13"
                                estado5 = es13.Text
                            Case "14"
                                estado5 = es14.Text
                            Case "15"
                                estado5 = es15.Text
                        End Select
                        Select Case (estado5)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If

                Else
                    ' Locked-door message for door 5.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "6" Then
                ' Door 6 block, using estinip6, Timer6, usu6, img6, ipp6, rp6 and segaper6.
                If Not estinip6.Text = "1" Then
                    ventcontrol.Timer6.Enabled = True
                    ventcontrol.usu6.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img6)
                        End If
                    Catch ex As Exception
                        ventcontrol.img6.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7

                    If ipp6.Text = "1" Then
                        ' The relay is fired only after the grant message is set, so StrResp reads
                        ' "Apertura Concedida" whichever controller, if any, ipp6 names.
                        b = KBIOMAXctl1.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If
                    If ipp6.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                    End If

                    ' Antipassback for door 6 via es6 and estado6.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado6 = es1.Text
                            Case "2"
                                estado6 = es2.Text
                            Case "3"
                                estado6 = es3.Text
                            Case "4"
                                estado6 = es4.Text
                            Case "5"
                                estado6 = es5.Text
                            Case "6"
                                estado6 = es6.Text
                            Case "7"
                                estado6 = es7.Text
                            Case "8"
                                estado6 = es8.Text
                            Case "9"
                                estado6 = es9.Text
                            Case "10"
                                estado6 = es10.Text
                            Case "11"
                                estado6 = es11.Text
                            Case "12"
                                estado6 = es12.Text
                            Case "13"
                                estado6 = es13.Text
                            Case "14"
                                estado6 = es14.Text
                            Case "15"
                                estado6 = es15.Text
                        End Select
                        Select Case (estado6)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If

                Else
                    ' Locked-door message for door 6.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "7" Then
                ' Door 7 block. This is also the door used when the number arrived as "0" and was
                ' replaced above. It uses estinip7, Timer7, usu7, img7, ipp7, rp7 and segaper7.
                If Not estinip7.Text = "1" Then
                    ventcontrol.Timer7.Enabled = True
                    ventcontrol.usu7.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img7)
                        End If
                    Catch ex As Exception
                        ventcontrol.img7.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7

                    If ipp7.Text = "1" Then
                        ' A door-7 opening is not tied to KBIOMAXctl7; ipp7 may route it to any of
                        ' the fifteen controls. The display write near the end, however, always
                        ' goes to KBIOMAXctl7.
                        b = KBIOMAXctl1.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If
                    If ipp7.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                    End If

                    ' Antipassback for door 7 via es7 and estado7.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado7 = es1.Text
                            Case "2"
                                estado7 = es2.Text
                            Case "3"
                                estado7 = es3.Text
                            Case "4"
                                estado7 = es4.Text
                            Case "5"
                                estado7 = es5.Text
                            Case "6"
                                estado7 = es6.Text
                            Case "7"
                                estado7 = es7.Text
                            Case "8"
                                estado7 = es8.Text
                            Case "9"
                                estado7 = es9.Text
                            Case "10"
                                estado7 = es10.Text
                            Case "11"
                                estado7 = es11.Text
                            Case "12"
                                estado7 = es12.Text
                            Case "13"
                                estado7 = es13.Text
                            Case "14"
                                estado7 = es14.Text
                            Case "15"
                                estado7 = es15.Text
                        End Select
                        Select Case (estado7)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If

                Else
                    ' Locked-door message for door 7.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "8" Then
                ' Door 8 block, using estinip8, Timer8, usu8, img8, ipp8, rp8 and segaper8.
                If Not estinip8.Text = "1" Then
                    ventcontrol.Timer8.Enabled = True
                    ventcontrol.usu8.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img8)
                        End If
                    Catch ex As Exception
                        ventcontrol.img8.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7

                    If ipp8.Text = "1" Then
                        ' Same relay rule: for example, ipp8 "2", rp8 "1" and segaper8 "4" call
                        ' KBIOMAXctl2.ActivateRelay(0, 40).
                        b = KBIOMAXctl1.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If
                    If ipp8.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                    End If

                    ' Antipassback for door 8 via es8 and estado8.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado8 = es1.Text
                            Case "2"
                                estado8 = es2.Text
                            Case "3"
                                estado8 = es3.Text
                            Case "4"
                                estado8 = es4.Text
                            Case "5"
                                estado8 = es5.Text
                            Case "6"
                                estado8 = es6.Text
                            Case "7"
                                estado8 = es7.Text
                            Case "8"
                                estado8 = es8.Text
                            Case "9"
                                estado8 = es9.Text
                            Case "10"
                                estado8 = es10.Text
                            Case "11"
                                estado8 = es11.Text
                            Case "12"
                                estado8 = es12.Text
                            Case "13"
                                estado8 = es13.Text
                            Case "14"
                                estado8 = es14.Text
                            Case "15"
                                estado8 = es15.Text
                        End Select
                        Select Case (estado8)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If

                Else
                    ' Locked-door message for door 8.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "9" Then
                ' Door 9 block, using estinip9, Timer9, usu9, img9, ipp9, rp9 and segaper9.
                If Not estinip9.Text = "1" Then
                    ventcontrol.Timer9.Enabled = True
                    ventcontrol.usu9.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img9)
                        End If
                    Catch ex As Exception
                        ventcontrol.img9.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7

                    If ipp9.Text = "1" Then
                        ' Relay selection for door 9 follows the same ipp, rp and segaper pattern.
                        b = KBIOMAXctl1.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If
                    If ipp9.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                    End If

                    ' Antipassback for door 9 via es9 and estado9.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado9 = es1.Text
                            Case "2"
                                estado9 = es2.Text
                            Case "3"
                                estado9 = es3.Text
                            Case "4"
                                estado9 = es4.Text
                            Case "5"
                                estado9 = es5.Text
                            Case "6"
                                estado9 = es6.Text
                            Case "7"
                                estado9 = es7.Text
                            Case "8"
                                estado9 = es8.Text
                            Case "9"
                                estado9 = es9.Text
                            Case "10"
                                estado9 = es10.Text
                            Case "11"
                                estado9 = es11.Text
                            Case "12"
                                estado9 = es12.Text
                            Case "13"
                                estado9 = es13.Text
                            Case "14"
                                estado9 = es14.Text
                            Case "15"
                                estado9 = es15.Text
                        End Select
                        Select Case (estado9)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If

                Else
                    ' Locked-door message for door 9.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "10" Then
                ' Door 10 block, using estinip10, Timer10, usu10, img10, ipp10, rp10 and
                ' segaper10. The two-digit door text "10" matched exactly in the ElseIf above.
                If Not estinip10.Text = "1" Then
                    ventcontrol.Timer10.Enabled = True
                    ventcontrol.usu10.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img10)
                        End If
                    Catch ex As Exception
                        ventcontrol.img10.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7

                    ' ipp10 compares as text, so "10" and "010" differ, and only the exact "1" to
                    ' "15" strings select a controller.
                    If ipp10.Text = "1" Then
                        b = KBIOMAXctl1.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If
                    If ipp10.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                    End If

                    ' Antipassback for door 10 via es10 and estado10.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado10 = es1.Text
                            Case "2"
                                estado10 = es2.Text
                            Case "3"
                                estado10 = es3.Text
                            Case "4"
                                estado10 = es4.Text
                            Case "5"
                                estado10 = es5.Text
                            Case "6"
                                estado10 = es6.Text
                            Case "7"
                                estado10 = es7.Text
                            Case "8"
                                estado10 = es8.Text
                            Case "9"
                                estado10 = es9.Text
                            Case "10"
                                estado10 = es10.Text
                            Case "11"
                                estado10 = es11.Text
                            Case "12"
                                estado10 = es12.Text
                            Case "13"
                                estado10 = es13.Text
                            Case "14"
                                estado10 = es14.Text
                            Case "15"
                                estado10 = es15.Text
                        End Select
                        Select Case (estado10)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If

                Else
                    ' Locked-door message for door 10.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "11" Then
                ' Door 11 block, using estinip11, Timer11, usu11, img11, ipp11, rp11 and
                ' segaper11.
                If Not estinip11.Text = "1" Then
                    ventcontrol.Timer11.Enabled = True
                    ventcontrol.usu11.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img11)
                        End If
                    Catch ex As Exception
                        ventcontrol.img11.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7

                    If ipp11.Text = "1" Then
                        ' Relay selection for door 11, with index rp11 minus one and duration
                        ' segaper11 times ten.
                        b = KBIOMAXctl1.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If
                    If ipp11.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                    End If

                    ' Antipassback for door 11 via es11 and estado11.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado11 = es1.Text
                            Case "2"
                                estado11 = es2.Text
                            Case "3"
                                estado11 = es3.Text
                            Case "4"
                                estado11 = es4.Text
                            Case "5"
                                estado11 = es5.Text
                            Case "6"
                                estado11 = es6.Text
                            Case "7"
                                estado11 = es7.Text
                            Case "8"
                                estado11 = es8.Text
                            Case "9"
                                estado11 = es9.Text
                            Case "10"
                                estado11 = es10.Text
                            Case "11"
                                estado11 = es11.Text
                            Case "12"
                                estado11 = es12.Text
                            Case "13"
                                estado11 = es13.Text
                            Case "14"
                                estado11 = es14.Text
                            Case "15"
                                estado11 = es15.Text
                        End Select
                        Select Case (estado11)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If

                Else
                    ' Locked-door message for door 11.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "12" Then
                ' Door 12 block, using estinip12, Timer12, usu12, img12, ipp12, rp12 and
                ' segaper12.
                If Not estinip12.Text = "1" Then
                    ventcontrol.Timer12.Enabled = True
                    ventcontrol.usu12.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img12)
                        End If
                    Catch ex As Exception
                        ventcontrol.img12.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7

                    If ipp12.Text = "1" Then
                        ' Relay selection for door 12. With rp12 "8" and segaper12 "3", the chosen
                        ' control gets 7 and 30.
                        b = KBIOMAXctl1.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If
                    If ipp12.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                    End If

                    ' Antipassback for door 12 via es12 and estado12.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado12 = es1.Text
                            Case "2"
                                estado12 = es2.Text
                            Case "3"
                                estado12 = es3.Text
                            Case "4"
                                estado12 = es4.Text
                            Case "5"
                                estado12 = es5.Text
                            Case "6"
                                estado12 = es6.Text
                            Case "7"
                                estado12 = es7.Text
                            Case "8"
                                estado12 = es8.Text
                            Case "9"
                                estado12 = es9.Text
                            Case "10"
                                estado12 = es10.Text
                            Case "11"
                                estado12 = es11.Text
                            Case "12"
                                estado12 = es12.Text
                            Case "13"
                                estado12 = es13.Text
                            Case "14"
                                estado12 = es14.Text
                            Case "15"
                                estado12 = es15.Text
                        End Select
                        Select Case (estado12)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If

                Else
                    ' Locked-door message for door 12.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If

            ElseIf puerta7 = "13" Then
                ' Door 13 block, using estinip13, Timer13 on ventcontrol, usu13, img13, ipp13,
                ' rp13 and segaper13. This Timer13 belongs to ventcontrol and is separate from the
                ' form's own Timer13 enabled near the end.
                If Not estinip13.Text = "1" Then
                    ventcontrol.Timer13.Enabled = True
                    ventcontrol.usu13.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img13)
                        End If
                    Catch ex As Exception
                        ventcontrol.img13.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7

                    If ipp13.Text = "1" Then
                        ' Relay selection for door 13 with ipp13, rp13 and segaper13.
                        b = KBIOMAXctl1.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If
                    If ipp13.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                    End If

                    ' Antipassback for door 13 via es13 and estado13.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado13 = es1.Text
                            Case "2"
                                estado13 = es2.Text
                            Case "3"
                                estado13 = es3.Text
                            Case "4"
                                estado13 = es4.Text
                            Case "5"
                                estado13 = es5.Text
                            Case "6"
                                estado13 = es6.Text
                            Case "7"
                                estado13 = es7.Text
                            Case "8"
                                estado13 = es8.Text
                            Case "9"
                                estado13 = es9.Text
                            Case "10"
                                estado13 = es10.Text
                            Case "11"
                                estado13 = es11.Text
                            Case "12"
                                estado13 = es12.Text
                            Case "13"
                                estado13 = es13.Text
                            Case "14"
                                estado13 = es14.Text
                            Case "15"
                                estado13 = es15.Text
                        End Select
                        Select Case (estado13)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If
                Else
                    ' Locked-door message for door 13.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If
            ElseIf puerta7 = "14" Then
                ' Door 14 block, using estinip14, Timer14, usu14, img14, ipp14, rp14 and
                ' segaper14.
                If Not estinip14.Text = "1" Then
                    ventcontrol.Timer14.Enabled = True
                    ventcontrol.usu14.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img14)
                        End If
                    Catch ex As Exception
                        ventcontrol.img14.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7

                    If ipp14.Text = "1" Then
                        ' Relay selection for door 14 with ipp14, rp14 and segaper14.
                        b = KBIOMAXctl1.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If
                    If ipp14.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                    End If

                    ' Antipassback for door 14 via es14 and estado14.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado14 = es1.Text
                            Case "2"
                                estado14 = es2.Text
                            Case "3"
                                estado14 = es3.Text
                            Case "4"
                                estado14 = es4.Text
                            Case "5"
                                estado14 = es5.Text
                            Case "6"
                                estado14 = es6.Text
                            Case "7"
                                estado14 = es7.Text
                            Case "8"
                                estado14 = es8.Text
                            Case "9"
                                estado14 = es9.Text
                            Case "10"
                                estado14 = es10.Text
                            Case "11"
                                estado14 = es11.Text
                            Case "12"
                                estado14 = es12.Text
                            Case "13"
                                estado14 = es13.Text
                            Case "14"
                                estado14 = es14.Text
                            Case "15"
                                estado14 = es15.Text
                        End Select
                        Select Case (estado14)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If
                Else
                    ' Locked-door message for door 14.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If
            ElseIf puerta7 = "15" Then
                ' Door 15 block, the last valid number; anything past it falls to the "Puerta
                ' Erronea" Else.
                If Not estinip15.Text = "1" Then
                    ventcontrol.Timer15.Enabled = True
                    ventcontrol.usu15.Text = nom_usu_term7
                    Try
                        If Not My.Settings.no_Foto = "1" Then
                            Bytes_imagen(imagen_u_t_7, "imagen", ventcontrol.img15)
                        End If
                    Catch ex As Exception
                        ventcontrol.img15.Image = Nothing
                    End Try
                    StrResp = "Apertura Concedida, " & nom_usu_term7
#Region "Combinadores"
                    ' The region only groups door 15's controller selection; it does not change
                    ' how the code runs.
                    If ipp15.Text = "1" Then
                        b = KBIOMAXctl1.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "2" Then
                        b = KBIOMAXctl2.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "3" Then
                        b = KBIOMAXctl3.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "4" Then
                        b = KBIOMAXctl4.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "5" Then
                        b = KBIOMAXctl5.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "6" Then
                        b = KBIOMAXctl6.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "7" Then
                        b = KBIOMAXctl7.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "8" Then
                        b = KBIOMAXctl8.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "9" Then
                        b = KBIOMAXctl9.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "10" Then
                        b = KBIOMAXctl10.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "11" Then
                        b = KBIOMAXctl11.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "12" Then
                        b = KBIOMAXctl12.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "13" Then
                        b = KBIOMAXctl13.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "14" Then
                        b = KBIOMAXctl14.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If
                    If ipp15.Text = "15" Then
                        b = KBIOMAXctl15.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                    End If

#End Region
                    ' Antipassback for door 15 via es15 and estado15.
                    If My.Settings.act_antipassback = "1" Then
                        Select Case (puerta7)
                            Case "1"
                                estado15 = es1.Text
                            Case "2"
                                estado15 = es2.Text
                            Case "3"
                                estado15 = es3.Text
                            Case "4"
                                estado15 = es4.Text
                            Case "5"
                                estado15 = es5.Text
                            Case "6"
                                estado15 = es6.Text
                            Case "7"
                                estado15 = es7.Text
                            Case "8"
                                estado15 = es8.Text
                            Case "9"
                                estado15 = es9.Text
                            Case "10"
                                estado15 = es10.Text
                            Case "11"
                                estado15 = es11.Text
                            Case "12"
                                estado15 = es12.Text
                            Case "13"
                                estado15 = es13.Text
                            Case "14"
                                estado15 = es14.Text
                            Case "15"
                                estado15 = es15.Text
                        End Select
                        Select Case (estado15)
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term7, "D")
                        End Select
                    End If
                Else
                    ' Locked-door message for door 15.
                    StrResp = "Puerta Bloqueada,   " & nom_usu_term7
                End If
            Else
                ' Reached when puerta7 is not one of "1" to "15", for example "16" or "abc". No
                ' relay fires, but the attempt is still logged, with this 20-character prefix as
                ' the result.
                StrResp = "Puerta Erronea,     " & nom_usu_term7
            End If
            ' Now is captured once so the logged date and time come from the same instant. The
            ' status texts below call Now again and can show a slightly later time.
            Dim ahora As Date = Now
            ' Only the date part is formatted here, in year, month, day order; the time of day
            ' goes to @hora separately.
            fecha = Format(ahora.Date, "yyyy/MM/dd")

            Try
                ' Mid keeps the first 20 characters. Every outcome prefix on this branch is padded
                ' to exactly 20, so Resultado holds just the outcome. For example, "Apertura
                ' Concedida, " plus any name logs as "Apertura Concedida, ", and "Puerta Erronea,
                ' " keeps its trailing spaces.
                Dim datos = Mid(StrResp, 1, 20)

                ' Closing before opening lets Open succeed even if an earlier use left
                ' the connection open. Closing a connection that is already closed is harmless. If
                ' dbCon3 is Nothing, the Open call throws and the Catch below turns that into a
                ' notification.
                If Not dbCon3 Is Nothing Then
                    dbCon3.Close()

                End If
                ' If dbCon3 was already open or was just closed above, this opens it fresh for the
                ' single insert.
                dbCon3.Open()
                Dim dbCmd As New MySqlCommand
                ' One row per attempt, with every value passed as a parameter. The user name and
                ' door number are therefore sent as data rather than spliced into the SQL text.
                dbCmd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                dbCmd.Parameters.AddWithValue("@codusuario", id_usu_term7)
                dbCmd.Parameters.AddWithValue("@usuario", nom_usu_term7)
                dbCmd.Parameters.AddWithValue("@fecha", fecha)
                ' TimeSpan.ToString gives hours, minutes and seconds with any fractional seconds,
                ' such as "09:05:03.1234567".
                dbCmd.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                ' puerta7 is logged as text, after any replacement of "0" by "7" above, so it
                ' matches the door actually handled.
                dbCmd.Parameters.AddWithValue("@puerta", puerta7)
                dbCmd.Parameters.AddWithValue("@resultado", datos)

                dbCmd.CommandType = CommandType.Text
                dbCmd.Connection = dbCon3
                dbCmd.ExecuteNonQuery()
            Catch ex As Exception

                ' A failed open or insert does not stop the method; the error text is stored as a
                ' notification of type "0" and the user-facing updates below still run.
                insertar_notificacion("Error " & ex.ToString, "0")

            Finally
                ' Closes the connection whether or not the insert succeeded, so the next attempt
                ' starts from a closed connection.
                If Not dbCon3 Is Nothing Then dbCon3.Close()
            End Try
            ' The status bar shows the full StrResp, including the user name, unlike the
            ' 20-character value stored in the database.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta7 & " por " & nom_usu_term7 & " a las " & Now & ", resultado: " & StrResp
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta7 & " por " & nom_usu_term7 & " a las " & Now & ", resultado: " & StrResp
            ' The balloon is suppressed only when no_globos is exactly "1". The 10 passed to
            ' ShowBalloonTip is a timeout in milliseconds, and Windows applies its own minimum
            ' display time.
            If Not My.Settings.no_globos = "1" Then
                NotifyIcon1.ShowBalloonTip(10)


            End If
        ElseIf num_menu_term_7 = "0,1,2,no" Then
            '>>ACCESO DENEGADO MUESTRA MENSAJE
            StrResp = "ACCESO DENEGADO,    " & nom_usu_term7
            ' The denied path logs with the same timestamp scheme as the grant path.
            Dim ahora As Date = Now
            fecha = Format(ahora.Date, "yyyy/MM/dd")

            ' As on the grant path, a failed Open or insert only becomes a notification.
            If Not dbCon3 Is Nothing Then
                dbCon3.Close()

            End If
            Try
                ' The open is inside the Try here, so a connection that cannot be opened becomes a
                ' notification, as the comment above says.
                dbCon3.Open()
                ' "ACCESO DENEGADO,    " is 20 characters, so the stored result is only that
                ' prefix without the name.
                Dim datos = Mid(StrResp, 1, 20)
                Dim dbCmd As New MySqlCommand
                dbCmd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                dbCmd.Parameters.AddWithValue("@codusuario", id_usu_term7)
                dbCmd.Parameters.AddWithValue("@usuario", nom_usu_term7)
                dbCmd.Parameters.AddWithValue("@fecha", fecha)
                dbCmd.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                dbCmd.Parameters.AddWithValue("@puerta", puerta7)
                dbCmd.Parameters.AddWithValue("@resultado", datos)
                dbCmd.CommandType = CommandType.Text
                dbCmd.Connection = dbCon3
                dbCmd.ExecuteNonQuery()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try
            ' Closes the connection after the Try, as the grant path does in its Finally.
            dbCon3.Close()
            ' The status bar and balloon updates match the grant path, so both outcomes report the
            ' same way.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta7 & " por " & nom_usu_term7 & " a las " & Now & ", resultado: " & StrResp
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta7 & " por " & nom_usu_term7 & " a las " & Now & ", resultado: " & StrResp
            If Not My.Settings.no_globos = "1" Then
                NotifyIcon1.ShowBalloonTip(10)


            End If
        End If
        ' Set to 10 on every path that gets past the early return of "0,0,2,1".
        tTOutFinMis = 10


        ' With a known user, ult_Acceso and the form's usu_e get the name, time, terminal
        ' description, type and photo. Without one, they get the access code cod_acc_term_7
        ' instead, and the other ult_Acceso fields keep their earlier values.
        If Not nom_usu_term7 = "" Then
            ' Both the last-access window and the form's own usu_e box show the same name.
            ult_Acceso.usu_e.Text = nom_usu_term7
            ' Captures the current time for ult_Acceso, separate from the ahora value used in the
            ' database row.
            ult_Acceso.fecha_E.Text = Now
            usu_e.Text = nom_usu_term7
            ' With a door set the type shown is "Acceso", as tipo_mostrar gets below.
            ult_Acceso.t_e.Text = desc7.Text
            ' Both the text "0" and the number 0 count as no door, and both conditions are
            ' evaluated because And does not short-circuit. With puerta7 "3" the type is "Acceso";
            ' with "0" it is whatever tipo7 holds, normally "Fichaje" after the previous call's
            ' reset.
            ult_Acceso.tipo_e.Text = If(puerta7 <> "0" And puerta7 <> 0, "Acceso", tipo7)
            Try
                If Not My.Settings.no_Foto = "1" Then
                    ' As for the door images, foto_e is cleared when loading fails.
                    Bytes_imagen(imagen_u_t_7, "imagen", ult_Acceso.foto_e)
                End If
            Catch ex As Exception
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else

            ' With an empty name, the access code is shown so the attempt is still identifiable.
            ult_Acceso.usu_e.Text = cod_acc_term_7
            usu_e.Text = cod_acc_term_7
        End If

        ' Door attempts get a "Puerta Nº" prefix; clocking and incidence paths show the bare
        ' message. For example, door 4 granted to a user gives "Puerta Nº 4 resultado: Apertura
        ' Concedida, " followed by the name.
        If Not puerta7 = "0" And Not puerta7 = 0 Then
            If Not StrResp = "" Then
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta7 & " resultado: " & StrResp
            Else
                ' An empty StrResp with a door set, such as an unmatched menu path, is reported as
                ' "ACCESO DENEGADO". A StrResp left as Nothing compares equal to "" in VB and also
                ' lands here.
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta7 & " resultado: " & "ACCESO DENEGADO"
            End If

        Else
            ' With no door, the message is shown as is, which may be empty.
            ult_Acceso.datos_e.Text = StrResp
        End If

        ' Runs after the ult_Acceso fields are filled but before the *_mostrar fields below are
        ' assigned for this event.
        reubicacion_De_Datos()

        ' usu_mostrar takes the raw name, which may be empty, unlike ult_Acceso, which falls back
        ' to the access code.
        usu_mostrar = nom_usu_term7
        If Not puerta7 = "0" And Not puerta7 = 0 Then
            ' Setting tipo7 here feeds both tipo_mostrar below and the tt7 check that decides
            ' whether id_usu_term7 is kept.
            tipo7 = "Acceso"
            If Not StrResp = "" Then
                datos_mostrar = "Puerta Nº " & puerta7 & " resultado: " & StrResp
            Else
                datos_mostrar = "Puerta Nº " & puerta7 & " resultado: " & "ACCESO DENEGADO"
            End If
        Else
            ' Without a door, datos_mostrar matches what ult_Acceso.datos_e received.
            datos_mostrar = StrResp
        End If


        ' These *_mostrar fields carry the event's time, terminal description, type and photo
        ' source for code outside this method. They are filled after reubicacion_De_Datos has
        ' already run.
        fecha_mostrar = Now
        term_mostrar = desc7.Text
        tipo_mostrar = tipo7
        imagen_mostrar = imagen_u_t_7
        If Not StrResp = "" Then
            ' Only a non-empty message is written to terminal 7's own display, always through
            ' KBIOMAXctl7, whichever controller fired a relay. The full StrResp is passed,
            ' including the name.
            b = KBIOMAXctl7.WriteDisplay2(StrResp, 35, 2)
        End If
        ' When seg_fich7 is "1", the terminal stays in its current menu state and keeps the user
        ' id. Any other value returns the menu to "0", restarts Timer13 and may clear the id.
        If Not seg_fich7 = "1" Then
            num_menu_term_7 = "0"
            ' This is the form's own Timer13, distinct from ventcontrol.Timer13 used for door 13.
            Timer13.Enabled = True
            ' The user id survives only when tt7 is "2" and this event was a door access; in every
            ' other case it is replaced by the "----" marker.
            If tt7.Text = "2" And tipo7 = "Acceso" Then

            Else
                ' Replacing the id with "----" keeps the previous user's id from carrying into the
                ' next event at terminal 7.
                id_usu_term7 = "----"
            End If
        Else
        End If
        ' Clears the door so the next event starts with none chosen; a later door branch would
        ' again map "0" to "7".
        puerta7 = "0"
        ' Restores the default type, so the next event shows "Fichaje" unless it sets tipo7 or
        ' involves a door.
        tipo7 = "Fichaje"
        ' Every call that reaches here records a type "1" notification with the shown data and the
        ' raw message. Errors from the database steps above were recorded as type "0".
        insertar_notificacion("Terminal 7 - " & datos_mostrar & " - " & StrResp, "1")

    End Sub

End Class
