' Handles one event from terminal 13, with the menu path in num_menu_term_13 choosing the branch
' and each branch building the text mensaje_m from the form's shared terminal 13 fields, such as
' nom_usu_term13, id_usu_term13 and puerta13. For an access grant, the door number picks one of
' fifteen door panels on ventcontrol, then a relay on one of the controllers KBIOMAXctl1 to
' KBIOMAXctl15, then, when antipassback is on, a state change for the user. Grants and denials are
' both written to the accesos table. The same message then feeds the status bar, the tray balloon,
' the ult_Acceso panel, the *_mostrar overlay fields and the display of KBIOMAXctl13. The sub ends
' by resetting tipo13 and puerta13, and it also resets the menu path and the user id unless
' seg_fich13 is "1", so whoever calls it must fill those fields again before the next event.
Imports VelveNor.lang
Imports NBioBSPCOMLib
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Threading
Imports NITGEN.SDK.NBioBSP
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works only through the terminal 13 fields and controls of the form, and returns nothing. Its
    ''' effects are seen in the UI, in the accesos table, in the notifications and in the fields it
    ''' resets at the end. mensaje_m is never given a starting value, so a branch that sets no text
    ''' leaves it Nothing. VB compares Nothing as equal to "", and every later test of mensaje_m
    ''' against "" relies on that.
    ''' </summary>
    Private Sub ShowWelcome13(ByVal sUserName As String)

        '-----------------mostrar zona estatus del terminal este con lectores en paralelo ----------------------
        Dim mensaje_m As String
        ' Receives the return value of each ActivateRelay call and of the final WriteDisplay2
        ' call, so every call overwrites the one before.
        Dim resultado13 As Byte

        ' The "0,0,2,1" step has an empty branch, so mensaje_m stays Nothing. No row is logged,
        ' the display write near the end is skipped, and the ult_Acceso panel and overlay get an
        ' empty result text. If puerta13 is set they get the "ACCESO DENEGADO" wording instead.
        If num_menu_term_13 = "0,0,2,1" Then '--------------insertar


        ElseIf num_menu_term_13 = "0,0,2,1,1" Then '----------- cambiar

            ' Incident text from the state, the incident number and the user name, for example
            ' estinciden_term13 "A", inci_term13 "4" and user "U1" give "A Inci N4: U1".
            mensaje_m = estinciden_term13 & " Inci N" & inci_term13 & ": " & nom_usu_term13
        ElseIf num_menu_term_13 = "0,0b,2,1,1" Then '----------- cambiar

            ' Same shape as the step above but without the word "Inci", so the same values give "A
            ' N4: U1". The paths differ only in their second item, "0" against "0b".
            mensaje_m = estinciden_term13 & " N" & inci_term13 & ": " & nom_usu_term13
        ElseIf num_menu_term_13 = "0,2,1" Then '----------------fichar entrada
            ' Clock-in text is the time string, a space, the state from Estado13, a colon and the
            ' user name, so "08:00", "Entrada" and "U1" give "08:00 Entrada: U1".
            mensaje_m = tiempo_fichaje_term13 & " " & Estado13 & ": " & nom_usu_term13

        ElseIf num_menu_term_13 = "0,2,2,2,si" Then  '-------fichar salida
            ' Clock-out text has the same shape as the clock-in text, with Estado13 supplying the
            ' word shown between the time and the name.
            mensaje_m = tiempo_fichaje_term13 & " " & Estado13 & ": " & nom_usu_term13
            ' Setting seg_fich13 to "0" makes the reset block near the end run for every
            ' clock-out, so Timer19 starts and the menu path goes back to "0" even if an earlier
            ' step left seg_fich13 at "1".
            seg_fich13 = "0"

        ElseIf num_menu_term_13 = "0,1,2,si" Then '-----------accesos
            ' parte de los accesos
            Dim puerta As String

            ' Resolves the door number. If puerta13 is "0", the default "13" is written into it
            ' and the loop runs once more, leaving on the second pass with puerta = "13". Any
            ' other value, empty text included, leaves on the first pass unchanged. An empty or
            ' unknown value then matches no door block and ends as a wrong door.
            Do
                puerta = puerta13
                If puerta <> "0" Then Exit Do
                ' The default is written back into puerta13 itself, not only into the local copy,
                ' which is why the log row, the status text and the overlay later show door 13 for
                ' an event that came in with door "0".
                puerta13 = "13" '------------si la puerta esta en cero se toma la puerta 13
            Loop
            ' Each of doors 1 to 15 has its own block using the controls with the same number:
            ' estinipN, ventcontrol.TimerN, usuN, imgN, ippN, rpN and segaperN (door 1 uses
            ' segaper without a number). The comparison is on text, so "01" or " 1" match no
            ' block.
            If puerta = "1" Then

                ' Door 1 is opened only when estinip1 does not hold "1". Any other text, empty
                ' text included, counts as free. A busy door sends no pulse and changes no
                ' antipassback state, but the attempt is still logged with the blocked message.
                If estinip1.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ' The door 1 panel on ventcontrol is armed and given the user name before the
                    ' photo and the relay steps. A photo failure therefore still leaves the panel
                    ' showing who opened the door.
                    ventcontrol.Timer1.Enabled = True
                    ventcontrol.usu1.Text = nom_usu_term13
                    Try
                        ' The photo is loaded only when the no_Foto setting is not "1". It comes
                        ' from imagen_u_t_13, the same data later handed to the overlay as
                        ' imagen_mostrar and loaded again into ult_Acceso.
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img1)
                        End If
                    Catch ex As Exception
                        ' Any exception while the photo loads clears img1, so the panel shows no
                        ' picture rather than one left from an earlier event. The relay step below
                        ' still runs, because the Try covers only the photo.
                        ventcontrol.img1.Image = Nothing


                    End Try

                    ' The prefix "Apertura Concedida, " is exactly 20 characters including its
                    ' trailing space. The log step below keeps only the first 20 characters of the
                    ' message, so the stored result is this prefix without the name.
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' ipp1 names which controller, KBIOMAXctl1 to KBIOMAXctl15, drives door 1's
                    ' relay. The tests are separate Ifs, but one text can equal only one of "1" to
                    ' "15", so at most one pulse goes out. Any other ipp1 text sends none, yet the
                    ' message and the log still report the opening as granted.
                    If ipp1.Text = "1" Then
                        ' rp1 is a relay number counted from 1, turned into the device's index
                        ' counted from 0. For example "1" gives 0 and "4" gives 3. The result must
                        ' fit a Byte, so rp1 must hold 1 to 256. An empty value or "0" gives -1,
                        ' and CType then throws OverflowException before any relay is pulsed. Val
                        ' stops at the first character that is not numeric, and it always uses "."
                        ' as the decimal point.
                        ' The opening time is sent as ten times the entered value, so "3" gives 30
                        ' and "2.5" gives 25. The largest value that fits a Byte is 25.5, which
                        ' gives 255. "26" gives 260 and throws OverflowException. CType rounds
                        ' halves to the even number, so "0.25" gives 2, not 3. An empty field
                        ' gives 0.
                        ' The relay index and the time are only worked out inside the block that
                        ' matches. A bad rp1 or segaper value therefore throws only when ipp1 names a
                        ' terminal.
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))

                    End If
                    ' Example: ipp1 "2", rp1 "3" and segaper "4" call KBIOMAXctl2.ActivateRelay(2,
                    ' 40). Door numbers and controller numbers are independent, so any door can be
                    ' wired to any controller.
                    If ipp1.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If
                    If ipp1.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp1.Text) - 1, Byte), CType(Val(segaper.Text) * 10, Byte))
                    End If

                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        ' At this point puerta13 equals puerta, because the loop above copied it.
                        ' This lookup therefore always reads es1, the state of this same door.
                        Dim estadoPuerta1 As String
                        Select Case puerta13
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
                        ' Turns the door's state letter into the user's new antipassback state:
                        ' "S" sends "F" and "E" sends "D", both for id_usu_term13. Any other text,
                        ' empty included, leaves the user's state as it was.
                        Select Case estadoPuerta1
                            Case "S"
                                ' The state change comes after the relay pulse. If this call
                                ' throws, the door has already been pulsed, but the log row and
                                ' every step after it are skipped for this event.
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")
                        End Select

                    End If
                Else
                    ' Door 1 busy: the blocked prefix "Puerta Bloqueada,   " is padded to 20
                    ' characters like the others, so the logged result is the prefix alone,
                    ' without the name.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If

            ElseIf puerta = "2" Then
                ' Door 2 uses estinip2 for its busy test, with the same rule as door 1: only the
                ' exact text "1" blocks it.
                If estinip2.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ' Timer2 and usu2 belong to the door 2 panel on ventcontrol, whichever
                    ' controller ipp2 later names for the pulse.
                    ventcontrol.Timer2.Enabled = True
                    ventcontrol.usu2.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img2)
                        End If
                    Catch ex As Exception
                        ' Clearing img2 on a failed load keeps the door 2 panel from showing a
                        ' picture from an earlier user.
                        ventcontrol.img2.Image = Nothing


                    End Try
                    ' The message is set before the pulse. If a bad rp2 or segaper2 makes the
                    ' conversion throw, the sub stops with the grant text set, but nothing is
                    ' logged and the overlay is not updated.
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Example: ipp2 "1", rp2 "2" and segaper2 "5" call
                    ' KBIOMAXctl1.ActivateRelay(1, 50), so door 2 is pulsed through controller 1
                    ' for a time of 50.
                    If ipp2.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))

                    End If
                    If ipp2.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If
                    If ipp2.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp2.Text) - 1, Byte), CType(Val(segaper2.Text) * 10, Byte))
                    End If


                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta2 As String
                        ' puerta13 holds "2" here after the door resolution, so this lookup reads
                        ' es2, the state of door 2 itself.
                        Select Case puerta13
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
                        ' es2 "S" moves the user to "F" and es2 "E" moves the user to "D". Both
                        ' use id_usu_term13 before the reset block can replace it with "----".
                        Select Case estadoPuerta2
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")
                        End Select

                    End If
                Else
                    ' Door 2 busy: no panel update, no photo, no pulse and no antipassback change,
                    ' but the attempt still reaches the log and the overlay.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If

            ElseIf puerta = "3" Then
                ' Door 3 is tested through estinip3, and only the text "1" refuses the opening.
                If estinip3.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ' Timer3 on ventcontrol starts before the photo load and the pulse, whether or
                    ' not those later steps succeed.
                    ventcontrol.Timer3.Enabled = True
                    ventcontrol.usu3.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img3)
                        End If
                    Catch ex As Exception
                        ' Any exception from the photo load clears img3, and the grant goes on to
                        ' the relay step.
                        ventcontrol.img3.Image = Nothing


                    End Try
                    ' Door 3 grant text. The user name follows the 20-character prefix, so the log
                    ' stores the prefix only.
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Example: ipp3 "3", rp3 "1" and segaper3 "1.5" call
                    ' KBIOMAXctl3.ActivateRelay(0, 15). Relay "1" becomes index 0, and 1.5 times
                    ' 10 gives 15.
                    If ipp3.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))

                    End If
                    If ipp3.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If
                    If ipp3.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp3.Text) - 1, Byte), CType(Val(segaper3.Text) * 10, Byte))
                    End If

                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta3 As String
                        ' Reads es3 for door 3. Every door block runs this same fifteen-way lookup
                        ' on puerta13, and it always lands on the block's own door.
                        Select Case puerta13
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
                        ' Door 3 state "S" gives "F" and "E" gives "D". Other letters leave the
                        ' user unchanged.
                        Select Case estadoPuerta3
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")


                        End Select

                    End If
                Else
                    ' Door 3 busy ends here with the blocked text. The shared log, status and
                    ' balloon steps after the door blocks still run.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If


            ElseIf puerta = "4" Then
                ' Door 4 is refused only while estinip4 holds "1".
                If estinip4.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer4.Enabled = True
                    ventcontrol.usu4.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img4)
                        End If
                    Catch ex As Exception
                        ' A failed photo for door 4 leaves img4 empty. The Try swallows the
                        ' exception, so nothing is reported.
                        ventcontrol.img4.Image = Nothing


                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Door 4's controller is chosen from ipp4 the same way as for the other doors,
                    ' with one If per controller number.
                    If ipp4.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))

                    End If
                    If ipp4.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    ' Example: ipp4 "7", rp4 "2" and segaper4 "3" call
                    ' KBIOMAXctl7.ActivateRelay(1, 30). The relay index is one less than rp4, and
                    ' the time is ten times segaper4.
                    If ipp4.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If
                    If ipp4.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp4.Text) - 1, Byte), CType(Val(segaper4.Text) * 10, Byte))
                    End If

                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta4 As String
                        ' With puerta13 at "4", the lookup takes es4.
                        Select Case puerta13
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
                        ' es4 "S" sends "F" and es4 "E" sends "D" for the current user id. Any
                        ' other value of es4 makes no change.
                        Select Case estadoPuerta4
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")

                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")

                        End Select

                    End If
                Else
                    ' Door 4 busy: only the message is set, and it still goes to the table and to
                    ' the display.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If

            ElseIf puerta = "5" Then
                ' Door 5 uses estinip5. Any text but "1" lets the opening go ahead.
                If estinip5.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer5.Enabled = True
                    ventcontrol.usu5.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img5)
                        End If
                    Catch ex As Exception
                        ' img5 is cleared when the photo cannot be loaded, and the grant
                        ' continues.
                        ventcontrol.img5.Image = Nothing


                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Example: ipp5 "1", rp5 "8" and segaper5 "0.5" call
                    ' KBIOMAXctl1.ActivateRelay(7, 5), since 8 − 1 = 7 and 0.5 × 10 = 5.
                    If ipp5.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))

                    End If
                    If ipp5.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If
                    If ipp5.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp5.Text) - 1, Byte), CType(Val(segaper5.Text) * 10, Byte))
                    End If

                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta5 As String
                        ' puerta13 is "5" at this point, so es5 supplies the state letter.
                        Select Case puerta13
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
                        ' Door 5 state "S" gives "F" and "E" gives "D". Only these two letters
                        ' change anything.
                        Select Case estadoPuerta5
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")

                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")

                        End Select

                    End If
                Else
                    ' A busy door 5 still produces a logged row whose result is the 20-character
                    ' blocked prefix.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If


            ElseIf puerta = "6" Then
                ' Door 6 is checked through estinip6 with the same exact-text rule.
                If estinip6.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer6.Enabled = True
                    ventcontrol.usu6.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img6)
                        End If
                    Catch ex As Exception
                        ' On a failed photo load img6 becomes empty rather than keeping the
                        ' previous picture.
                        ventcontrol.img6.Image = Nothing


                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Example: rp6 "3x" gives Val 3, so relay index 2. With ipp6 "6" and segaper6
                    ' "2" the call is KBIOMAXctl6.ActivateRelay(2, 20).
                    If ipp6.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))

                    End If
                    If ipp6.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If
                    If ipp6.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp6.Text) - 1, Byte), CType(Val(segaper6.Text) * 10, Byte))
                    End If

                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta6 As String
                        ' For door 6 the lookup on puerta13 takes es6.
                        Select Case puerta13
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
                        ' es6 "S" turns into "F" and es6 "E" into "D". These run after the pulse
                        ' and before the log row.
                        Select Case estadoPuerta6
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")

                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")


                        End Select

                    End If
                Else
                    ' Door 6 busy: the message carries the blocked prefix and the name, and the
                    ' rest of the sub treats it like any other result.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If


            ElseIf puerta = "7" Then
                ' Door 7 opens only if estinip7 is not "1".
                If estinip7.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer7.Enabled = True
                    ventcontrol.usu7.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img7)
                        End If
                    Catch ex As Exception
                        ' img7 is cleared when the photo cannot be loaded, and nothing else in the
                        ' grant depends on the photo.
                        ventcontrol.img7.Image = Nothing

                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Example of the time limit: segaper7 "25.5" gives 255, the largest value that
                    ' fits a Byte, while "25.6" gives 256 and the conversion throws before any
                    ' pulse.
                    If ipp7.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))

                    End If
                    If ipp7.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If
                    If ipp7.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp7.Text) - 1, Byte), CType(Val(segaper7.Text) * 10, Byte))
                    End If

                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta7 As String
                        ' puerta13 is "7" here, so es7 is read.
                        Select Case puerta13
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
                        ' "S" in es7 sends "F" and "E" sends "D" for id_usu_term13.
                        Select Case estadoPuerta7
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")

                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")

                        End Select

                    End If
                Else
                    ' Door 7 busy: no pulse. The log row records the blocked prefix with puerta13
                    ' "7".
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If

            ElseIf puerta = "8" Then
                ' Door 8 uses estinip8, and only the text "1" blocks it.
                If estinip8.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer8.Enabled = True
                    ventcontrol.usu8.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img8)
                        End If
                    Catch ex As Exception
                        ' A photo failure for door 8 clears img8 and is not reported.
                        ventcontrol.img8.Image = Nothing


                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Example of rounding: segaper8 "3.75" gives 37.5, which CType rounds to the
                    ' even number 38. With ipp8 "1" and rp8 "2" the call is
                    ' KBIOMAXctl1.ActivateRelay(1, 38).
                    If ipp8.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))

                    End If
                    If ipp8.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If
                    If ipp8.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp8.Text) - 1, Byte), CType(Val(segaper8.Text) * 10, Byte))
                    End If

                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta8 As String
                        ' The lookup takes es8, since puerta13 is "8".
                        Select Case puerta13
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
                        ' es8 "S" gives "F" and es8 "E" gives "D". A state such as "X" leaves the
                        ' user as before.
                        Select Case estadoPuerta8
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")

                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")


                        End Select

                    End If
                Else
                    ' A busy door 8 logs the blocked result and updates the overlay like a grant,
                    ' but without the panel and photo steps.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If
            ElseIf puerta = "9" Then
                ' Door 9 is tested through estinip9.
                If estinip9.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer9.Enabled = True
                    ventcontrol.usu9.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img9)
                        End If
                    Catch ex As Exception
                        ' img9 is left empty when the photo step throws.
                        ventcontrol.img9.Image = Nothing


                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Example of the relay limit: rp9 "256" gives index 255, the largest that fits
                    ' a Byte, while "257" gives 256 and throws. With ipp9 "1" and segaper9 "1" the
                    ' first case calls KBIOMAXctl1.ActivateRelay(255, 10).
                    If ipp9.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))

                    End If
                    If ipp9.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If
                    If ipp9.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp9.Text) - 1, Byte), CType(Val(segaper9.Text) * 10, Byte))
                    End If

                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta9 As String
                        ' With puerta13 at "9", the lookup reads es9.
                        Select Case puerta13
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
                        ' Door 9 state "S" gives "F" and "E" gives "D". Each call passes the same
                        ' id_usu_term13.
                        Select Case estadoPuerta9
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")

                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")


                        End Select

                    End If
                Else
                    ' Door 9 busy: only the text changes, and every shared step after the door
                    ' blocks still runs.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If


            ElseIf puerta = "10" Then
                ' Door 10 uses estinip10, with the same exact-text test.
                If estinip10.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer10.Enabled = True
                    ventcontrol.usu10.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img10)
                        End If
                    Catch ex As Exception
                        ' A failed photo load leaves img10 empty.
                        ventcontrol.img10.Image = Nothing


                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' ipp10 is compared with each of "1" to "15" in turn. Because the texts
                    ' differ, at most one of these calls runs.
                    If ipp10.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))

                    End If
                    If ipp10.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    ' Example: ipp10 "10", rp10 "4" and segaper10 "2" call
                    ' KBIOMAXctl10.ActivateRelay(3, 20).
                    If ipp10.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If
                    If ipp10.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp10.Text) - 1, Byte), CType(Val(segaper10.Text) * 10, Byte))
                    End If


                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta10 As String
                        ' For door 10, puerta13 is "10", so es10 is read. Text comparison keeps
                        ' "10" apart from "1".
                        Select Case puerta13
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
                        ' es10 "S" gives "F" and es10 "E" gives "D".
                        Select Case estadoPuerta10
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")

                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")


                        End Select

                    End If
                Else
                    ' Door 10 busy: the blocked text is logged with puerta13 "10".
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If

            ElseIf puerta = "11" Then
                ' Door 11 is gated by estinip11.
                If estinip11.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer11.Enabled = True
                    ventcontrol.usu11.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img11)
                        End If
                    Catch ex As Exception
                        ' img11 is cleared on any photo failure.
                        ventcontrol.img11.Image = Nothing


                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' If ipp11 is empty or holds any text outside "1" to "15", none of these Ifs
                    ' matches. The panel, photo, message and log still show a grant, but no relay
                    ' is pulsed.
                    If ipp11.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))

                    End If
                    If ipp11.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If
                    If ipp11.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp11.Text) - 1, Byte), CType(Val(segaper11.Text) * 10, Byte))
                    End If


                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta11 As String
                        ' The door 11 lookup takes es11.
                        Select Case puerta13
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

                        ' "S" in es11 leads to "F" and "E" to "D". Other letters change nothing.
                        Select Case estadoPuerta11
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")

                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")


                        End Select

                    End If
                Else
                    ' Door 11 busy: the message is set and the sub goes on to the shared steps.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If


            ElseIf puerta = "12" Then
                ' Door 12 is refused only while estinip12 is "1".
                If estinip12.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer12.Enabled = True
                    ventcontrol.usu12.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img12)
                        End If
                    Catch ex As Exception
                        ' On a photo failure img12 is emptied and the grant goes on.
                        ventcontrol.img12.Image = Nothing


                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Door 12's relay settings come from rp12 and segaper12, and ipp12 picks the
                    ' controller.
                    If ipp12.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))

                    End If
                    If ipp12.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    If ipp12.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If
                    ' Example: ipp12 "15", rp12 "1" and segaper12 "6" call
                    ' KBIOMAXctl15.ActivateRelay(0, 60).
                    If ipp12.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp12.Text) - 1, Byte), CType(Val(segaper12.Text) * 10, Byte))
                    End If


                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta12 As String
                        ' puerta13 is "12" here, so es12 is used.
                        Select Case puerta13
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

                        ' es12 "S" gives "F" and es12 "E" gives "D".
                        Select Case estadoPuerta12
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")

                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")

                        End Select

                    End If
                Else
                    ' A busy door 12 gives the blocked prefix and the name, and no pulse is sent.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If

            ElseIf puerta = "13" Then
                ' Door 13 is also the door used when puerta13 came in as "0", so those events are
                ' gated by estinip13.
                If estinip13.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer13.Enabled = True
                    ventcontrol.usu13.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img13)
                        End If
                    Catch ex As Exception
                        ' img13 is cleared when the photo cannot be loaded.
                        ventcontrol.img13.Image = Nothing


                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Door 13 uses rp13 and segaper13, and ipp13 still decides the controller,
                    ' which need not be KBIOMAXctl13.
                    If ipp13.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))

                    End If
                    If ipp13.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    ' Example: ipp13 "13", rp13 "2" and segaper13 "1" call
                    ' KBIOMAXctl13.ActivateRelay(1, 10), the same controller that gets the display
                    ' write at the end.
                    If ipp13.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If
                    If ipp13.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp13.Text) - 1, Byte), CType(Val(segaper13.Text) * 10, Byte))
                    End If

                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta13 As String
                        ' The lookup reads es13, including for events whose door was defaulted
                        ' from "0".
                        Select Case puerta13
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
                        ' es13 "S" gives "F" and es13 "E" gives "D".
                        Select Case estadoPuerta13
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")

                        End Select

                    End If
                Else
                    ' Door 13 busy: the blocked text is logged with puerta13 "13", including when
                    ' the event came in with door "0".
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If
            ElseIf puerta = "14" Then
                ' Door 14 uses estinip14, and only "1" blocks it.
                If estinip14.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer14.Enabled = True
                    ventcontrol.usu14.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img14)
                        End If
                    Catch ex As Exception
                        ' img14 is emptied after a failed photo load.
                        ventcontrol.img14.Image = Nothing


                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Example: ipp14 "1", rp14 "2" and segaper14 "10" call
                    ' KBIOMAXctl1.ActivateRelay(1, 100).
                    If ipp14.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))

                    End If
                    If ipp14.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If
                    If ipp14.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp14.Text) - 1, Byte), CType(Val(segaper14.Text) * 10, Byte))
                    End If

                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta14 As String
                        ' With puerta13 at "14", es14 gives the state letter.
                        Select Case puerta13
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
                        ' es14 "S" gives "F" and es14 "E" gives "D". Other letters leave the user
                        ' unchanged.
                        Select Case estadoPuerta14
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")
                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")


                        End Select

                    End If
                Else
                    ' A busy door 14 sends no pulse, and the attempt is logged.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If

            ElseIf puerta = "15" Then
                ' Door 15 is the last numbered door. Texts above "15" reach the wrong-door branch.
                If estinip15.Text <> "1" Then ' si el estado de la puerta no esta en uso se activa el timer
                    ventcontrol.Timer15.Enabled = True
                    ventcontrol.usu15.Text = nom_usu_term13
                    Try
                        If My.Settings.no_Foto <> "1" Then
                            Bytes_imagen(imagen_u_t_13, "imagen", ventcontrol.img15)
                        End If
                    Catch ex As Exception
                        ' img15 is cleared when the photo step throws.
                        ventcontrol.img15.Image = Nothing


                    End Try
                    mensaje_m = "Apertura Concedida, " & nom_usu_term13
                    ' Door 15 takes its relay index from rp15 and its time from segaper15.
                    If ipp15.Text = "1" Then
                        resultado13 = KBIOMAXctl1.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))

                    End If
                    If ipp15.Text = "2" Then
                        resultado13 = KBIOMAXctl2.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    ' Example: ipp15 "3", rp15 "5" and segaper15 "4.2" call
                    ' KBIOMAXctl3.ActivateRelay(4, 42).
                    If ipp15.Text = "3" Then
                        resultado13 = KBIOMAXctl3.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "4" Then
                        resultado13 = KBIOMAXctl4.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "5" Then
                        resultado13 = KBIOMAXctl5.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "6" Then
                        resultado13 = KBIOMAXctl6.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "7" Then
                        resultado13 = KBIOMAXctl7.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "8" Then
                        resultado13 = KBIOMAXctl8.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "9" Then
                        resultado13 = KBIOMAXctl9.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "10" Then
                        resultado13 = KBIOMAXctl10.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "11" Then
                        resultado13 = KBIOMAXctl11.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "12" Then
                        resultado13 = KBIOMAXctl12.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "13" Then
                        resultado13 = KBIOMAXctl13.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "14" Then
                        resultado13 = KBIOMAXctl14.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    If ipp15.Text = "15" Then
                        resultado13 = KBIOMAXctl15.ActivateRelay(CType(Val(rp15.Text) - 1, Byte), CType(Val(segaper15.Text) * 10, Byte))
                    End If
                    '---------------antipassback-------------------
                    If My.Settings.act_antipassback = "1" Then

                        Dim estadoPuerta15 As String
                        ' puerta13 is "15" here, so es15 is read.
                        Select Case puerta13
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

                        ' es15 "S" gives "F" and es15 "E" gives "D".
                        Select Case estadoPuerta15
                            Case "S"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "F")

                            Case "E"
                                CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term13, "D")

                        End Select

                    End If
                Else
                    ' A busy door 15 ends with the blocked message, like the other doors.
                    mensaje_m = "Puerta Bloqueada,   " & nom_usu_term13
                End If
            Else
                ' A door text outside "1" to "15", empty text included, gets the wrong-door
                ' prefix, which is also 20 characters. No panel, photo, pulse or antipassback
                ' change happens, and it is still logged with puerta13 as it came in.
                mensaje_m = "Puerta Erronea,     " & nom_usu_term13

            End If

            '----------------registrar el acceso en la base de datos-----------------
            Dim ahora As Date = Now
            ' The date text uses the "yyyy/MM/dd" pattern. In .NET date formats "/" stands for the
            ' culture's date separator, so the stored text follows the machine's regional setting.
            Dim fecha_acceso As String = Format(ahora.Date, "yyyy/MM/dd")
            ' All four result prefixes are padded to exactly 20 characters, so Mid keeps the
            ' result without the name, which has its own column. For example "Puerta Erronea,
            ' U1" is stored as "Puerta Erronea,     ".
            Dim resultado_acceso As String = Mid(mensaje_m, 1, 20)
            ' Closing first means Open never meets a connection that another routine left open.
            If Not dbCon Is Nothing Then dbCon.Close()
            Try
                ' Opening, building the command and the insert all sit inside the Try. Any failure
                ' becomes a notification with the full exception text, and the sub carries on to
                ' the status and overlay steps.
                dbCon.Open()
                Dim cmd_acceso As New MySqlCommand
                With cmd_acceso
                    ' All six values are passed as parameters, so a user name with quotes is
                    ' stored as typed and not read as part of the statement.
                    .CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    .Parameters.AddWithValue("@codusuario", id_usu_term13)
                    .Parameters.AddWithValue("@usuario", nom_usu_term13)
                    .Parameters.AddWithValue("@fecha", fecha_acceso)
                    ' The time comes from the same instant as the date. TimeSpan text has the form
                    ' hh:mm:ss, followed by a seven-digit fraction when the fraction is not zero.
                    .Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString())
                    ' puerta13 already holds the resolved door, so an event that came in with "0"
                    ' is logged as door 13.
                    .Parameters.AddWithValue("@puerta", puerta13)
                    .Parameters.AddWithValue("@resultado", resultado_acceso)
                End With
                cmd_acceso.CommandType = CommandType.Text
                cmd_acceso.Connection = dbCon
                ' The relay pulse has already been sent by this point. An insert failure only
                ' becomes a notification.
                cmd_acceso.ExecuteNonQuery()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try
            ' The connection is closed whether or not the insert succeeded.
            dbCon.Close()
            ' The status text reads Now again instead of using ahora, so it can differ from the
            ' logged time by however long the insert took.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta13 & " por " & nom_usu_term13 & " a las " & Now & ", resultado: " & mensaje_m
            ' Title and text are set before the balloon is shown, so the text is current even when
            ' the balloon is turned off.
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta13 & " por " & nom_usu_term13 & " a las " & Now & ", resultado: " & mensaje_m
            ' The balloon shows unless the no_globos setting is "1". Its argument is a timeout in
            ' milliseconds, which Windows holds within its own limits.
            If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(10)

        ElseIf num_menu_term_13 = "0,1,2,no" Then '-----------acceso denegado
            ' A denial sends no pulse, and it skips the door resolution that defaults "0" to "13",
            ' so puerta13 is logged as it arrived, "0" included.
            mensaje_m = "ACCESO DENEGADO,    " & nom_usu_term13
            Dim ahora As Date = Now
            Dim fecha_denegado As String = Format(ahora.Date, "yyyy/MM/dd")
            ' "ACCESO DENEGADO,    " is also 20 characters, so only that prefix is stored as the
            ' result.
            Dim resultado_acceso As String = Mid(mensaje_m, 1, 20)
            ' Same connection handling as for a grant: close, then open inside the Try.
            If Not dbCon Is Nothing Then dbCon.Close()
            Try
                dbCon.Open()
                Dim cmd_denegado As New MySqlCommand
                With cmd_denegado
                    .CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    .Parameters.AddWithValue("@codusuario", id_usu_term13)
                    .Parameters.AddWithValue("@usuario", nom_usu_term13)
                    .Parameters.AddWithValue("@fecha", fecha_denegado)
                    .Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString())
                    .Parameters.AddWithValue("@puerta", puerta13)
                    .Parameters.AddWithValue("@resultado", resultado_acceso)
                End With
                cmd_denegado.CommandType = CommandType.Text
                cmd_denegado.Connection = dbCon
                ' A failed insert here also becomes a notification instead of stopping the sub.
                cmd_denegado.ExecuteNonQuery()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try
            dbCon.Close()
            ' The status bar and balloon report the denial in the same format as a grant, with the
            ' message in full, name included.
            ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta13 & " por " & nom_usu_term13 & " a las " & Now & ", resultado: " & mensaje_m
            NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
            NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta13 & " por " & nom_usu_term13 & " a las " & Now & ", resultado: " & mensaje_m
            If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(10)
        End If

        '----------------------------------------------------------------------------


        tTOutFinMis = 10


        '--------------actualizar las proiedades de ultimo acceso para mostrarlo en el overlay-----------------
        If nom_usu_term13 <> "" Then
            ' When the user name is known, the ult_Acceso panel gets the name, the current time
            ' and the terminal description from desc13, and usu_e on this form also gets the name.
            ult_Acceso.usu_e.Text = nom_usu_term13
            ult_Acceso.fecha_E.Text = Now
            usu_e.Text = nom_usu_term13
            ' desc13 is the terminal's description text, and the overlay's term_mostrar later
            ' takes the same value.
            ult_Acceso.t_e.Text = desc13.Text
            ' With a door set the type shown is "Acceso", as tipo_mostrar gets below.
            ult_Acceso.tipo_e.Text = If(puerta13 <> "0" And puerta13 <> 0, "Acceso", tipo13)

            '------------------foto del empeado que ha hecho el ultimo evento
            Try
                ' The photo for the panel comes from the same imagen_u_t_13 data as the door
                ' panel, and the no_Foto setting applies in the same way.
                If My.Settings.no_Foto <> "1" Then
                    ' A failure while loading the photo only blanks the picture.
                    Bytes_imagen(imagen_u_t_13, "imagen", ult_Acceso.foto_e)
                End If
            Catch ex As Exception
                ' foto_e is cleared on any failure, so the panel never pairs this event with the
                ' previous user's picture.
                ult_Acceso.foto_e.Image = Nothing
            End Try

        Else
            ' With no user name, the access code in cod_acc_term_13 is shown in its place. The
            ' panel's time, type, terminal and photo keep whatever the previous event left.
            ult_Acceso.usu_e.Text = cod_acc_term_13
            usu_e.Text = cod_acc_term_13

        End If


        ' The door test compares puerta13 with both the text "0" and the number 0, and VB's And
        ' evaluates both sides. After a grant puerta13 is never "0", because the resolution loop
        ' replaced it.
        If puerta13 <> "0" And puerta13 <> 0 Then
            ' mensaje_m is empty here only when the branch set no text, as with "0,0,2,1" or a
            ' menu path none of the branches handles. The panel then reports "ACCESO DENEGADO" for
            ' the door.
            If mensaje_m <> "" Then
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta13 & " resultado: " & mensaje_m
            Else
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta13 & " resultado: ACCESO DENEGADO"

            End If

        Else
            ' Clock-in, clock-out and incident steps without a door show their message unchanged,
            ' and an empty message leaves the field blank.
            ult_Acceso.datos_e.Text = mensaje_m

        End If
        ' Is called after every ult_Acceso field for this event is set and before the overlay
        ' fields below are filled.
        reubicacion_De_Datos()


        ''---------------------mostrar en el overlay-------------------
        usu_mostrar = nom_usu_term13 '-----variable que solo almacena nombre vacio o con nombre
        ' Repeats the door test to fill the overlay. tipo13 is forced to "Acceso" here, and the
        ' reset block below reads that value before tipo13 goes back to "Fichaje".
        If puerta13 <> "0" And puerta13 <> 0 Then '--------datos que almacenan resultado en entrada o salida
            tipo13 = "Acceso"
            If mensaje_m <> "" Then

                ' Example: door "4" with the grant text gives "Puerta Nº 4 resultado: Apertura
                ' Concedida, U1".
                datos_mostrar = "Puerta Nº " & puerta13 & " resultado: " & mensaje_m
            Else
                datos_mostrar = "Puerta Nº " & puerta13 & " resultado: ACCESO DENEGADO"
            End If

        Else
            ' Without a door, the overlay gets the clock or incident text as built by its branch.
            datos_mostrar = mensaje_m
        End If

        ' The overlay values come from the same sources as the ult_Acceso panel. tipo_mostrar
        ' reads tipo13 after the change above, so a door event shows "Acceso".
        fecha_mostrar = Now
        term_mostrar = desc13.Text
        tipo_mostrar = tipo13
        imagen_mostrar = imagen_u_t_13

        '----------------------mostrar en el LCD-----------------------------------

        If mensaje_m <> "" Then
            ' The display is written only when there is text. The write always goes to
            ' KBIOMAXctl13, even when ipp sent the pulse through another controller.
            resultado13 = KBIOMAXctl13.WriteDisplay2(mensaje_m, 35, 2)
        End If

        ' Unless seg_fich13 is "1", the terminal goes back to its start: Timer19 starts and the
        ' menu path returns to "0". When seg_fich13 is "1", both the menu path and the user id
        ' carry over to the next call.
        If seg_fich13 <> "1" Then
            Timer19.Enabled = True
            num_menu_term_13 = "0"
            ' The user id is kept only when tt13 is "2" and tipo13 is "Acceso", which is always so
            ' after a door event. Otherwise it becomes "----". For example, tt13 "2" after a grant
            ' keeps id_usu_term13, while tt13 "1" after the same grant clears it.
            If tt13.Text = "2" And tipo13 = "Acceso" Then
            Else
                id_usu_term13 = "----"
            End If

        End If
        ' These resets come last because the tests above read tipo13 and puerta13. The next call
        ' starts as a clock event with no door unless the caller sets them again, and a puerta13
        ' still at "0" then defaults to door 13 on an access grant.
        tipo13 = "Fichaje"
        puerta13 = "0"
        ' Every call ends with a notification flagged "1" that carries the overlay text and the
        ' message, even when the branch produced no message.
        insertar_notificacion("Terminal 13 - " & datos_mostrar & " - " & mensaje_m, "1")
    End Sub


End Class
