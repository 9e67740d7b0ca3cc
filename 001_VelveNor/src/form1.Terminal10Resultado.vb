' Handles the outcome of one terminal-10 interaction, choosing the path from the menu-state string
' num_menu_term_10. Menu states only build a result text. The door state grants or refuses one of
' fifteen doors: it fires a relay on the controller mapped to that door, fills that door's slot in
' ventcontrol, may update the user's antipassback state and writes a row to the MySQL accesos
' table. A shared tail then fills the last-access panel, the *_mostrar fields and the terminal
' display, and resets puerta10 and tipo10. Callers must set the terminal-10 fields first, because
' the method reads them rather than building them itself.
Imports System.Data.OleDb
Imports NITGEN.SDK.NBioBSP
Imports MySql.Data.MySqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Math
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System
Imports Bio_Nitgen
Imports libzkfpcsharp
Imports libzkfpcsharp.zkfp
Imports System.Threading.Thread
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Imports Interop
Imports System.Drawing.Imaging


Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads its inputs from form fields set elsewhere: num_menu_term_10, puerta10, nom_usu_term10,
    ''' id_usu_term10, imagen_u_t_10, tipo10 and seg_fich10. datos_acceso is the one result text
    ''' that every branch builds and that the tail shows, stores and sends to the device.
    ''' </summary>
    Private Sub ShowWelcome10(ByVal sUserName As String)


        ' Receives the return code of each ActivateRelay and WriteDisplay2 call, and each call
        ' overwrites it.
        Dim Retorno As Byte
        ' Local copy of the door number chosen by the loop below. Only its text is compared: "1"
        ' to "15" pick a door, and any other text falls through to "Puerta Erronea".
        Dim puerta As String
        ' Result text for this call. It stays empty under Case Else, and the tail then shows
        ' "ACCESO DENEGADO" when a door is set and skips the device display.
        Dim datos_acceso As String
        ' Each door branch writes and reads only its own holder here, so the fifteen variables
        ' never carry a value from one door to another.
        Dim estadoPuerta1, estadoPuerta2, estadoPuerta3, estadoPuerta4, estadoPuerta5, estadoPuerta6, estadoPuerta7, estadoPuerta8, estadoPuerta9, estadoPuerta10, estadoPuerta11, estadoPuerta12, estadoPuerta13, estadoPuerta14, estadoPuerta15 As String


        ' num_menu_term_10 is a comma-joined path of menu steps, and only the exact strings below
        ' are matched. For example, "0,2,2" reaches Case Else, which only resets the timeout
        ' before the tail runs.
        Select Case num_menu_term_10
            ' Returns at once, so none of the tail runs for this state: the last-access panel, the
            ' device display, the num_menu_term_10 reset and the puerta10 and tipo10 resets are
            ' all skipped.
            Case "0,0,2,1"
                'Caso de IDENTIFICAR USUARIO. Huella correcta
                Exit Sub

            Case "0,0,2,1,1"
                ' Joins the incident status, " Inci N", the incident number and the name. For
                ' example, status S, number 7 and user U give "S Inci N7: U".
                datos_acceso = estinciden_term10 & " Inci N" & inci_term10 & ": " & nom_usu_term10

            ' Same shape as the case above but with " N" instead of " Inci N", so for equal inputs
            ' the text is five characters shorter.
            Case "0,0b,2,1,1"
                'Caso de IDENTIFICAR USUARIO 
                datos_acceso = estinciden_term10 & " N" & inci_term10 & ": " & nom_usu_term10

            ' Builds "time state: name" from tiempo_fichaje_term10 and Estado10. No row is written
            ' and no relay fires here; only the tail runs.
            Case "0,2,1"
                'Caso de select opc
                datos_acceso = tiempo_fichaje_term10 & " " & Estado10 & ": " & nom_usu_term10

            Case "0,2,2,2,si"
                'Caso de FICHAJEs
                datos_acceso = tiempo_fichaje_term10 & " " & Estado10 & ": " & nom_usu_term10
                ' Any value other than "1" makes the tail reset num_menu_term_10, start Timer16
                ' and possibly clear id_usu_term10. Setting "0" forces that even if an earlier
                ' step left "1".
                seg_fich10 = "0"

            ' Door-access state: picks the door, then opens it or reports it blocked or wrong. It
            ' then stores the row in accesos and updates the status bar and the tray balloon. This
            ' case and "0,1,2,no" are the only ones that write rows here.
            Case "0,1,2,si"

                ' Copies puerta10 into puerta. If the copy is "0", puerta10 becomes "10" and the
                ' loop copies again, so door "0" becomes door 10 and the loop runs at most twice.
                ' A Nothing or empty puerta10 compares as "" in VB and leaves on the first pass,
                ' ending in "Puerta Erronea".
                Do
                    puerta = puerta10
                    If puerta <> "0" Then Exit Do
                    puerta10 = "10"
                Loop

                ' Door 1. Each door branch below repeats this shape with its own estinip,
                ' ventcontrol slot, ipp, rp and seconds field. Door 1 is the only one whose
                ' seconds come from segaper, not a numbered segaper control.
                If puerta = "1" Then
                    ' estinip1 text "1" marks door 1 as blocked. Any other text, empty included,
                    ' grants the opening.
                    If estinip1.Text <> "1" Then
                        ' Enables ventcontrol.Timer1 and puts the name in usu1, the slot that goes
                        ' with img1 for door 1.
                        ventcontrol.Timer1.Enabled = True
                        ventcontrol.usu1.Text = nom_usu_term10
                        ' The photo load is wrapped so a bad or missing image only blanks img1.
                        ' The relay below still fires after a failed load.
                        Try
                            ' When no_Foto is "1" the load is skipped and img1 keeps whatever it
                            ' held before.
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img1)
                            End If
                        Catch ex As Exception
                            ventcontrol.img1.Image = Nothing
                        End Try

                        ' Set before any relay call, so it reads "Apertura Concedida" even when
                        ' ipp1 matches none of "1" to "15" and no relay fires.
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10


                        ' ipp1 selects which of the fifteen KBIOMAX controls drives door 1. The
                        ' Ifs are separate, but one text can equal only one value, so at most one
                        ' relay call runs.
                        If ipp1.Text = "1" Then
                            ' rp1 holds a one-based relay number and is sent zero-based; the
                            ' duration is the seconds text times 10. Example: rp1 "2" and segaper
                            ' "3" give ActivateRelay(1, 30). Val returns 0 for empty or
                            ' non-numeric text, so an empty rp1 sends -1.
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If
                        If ipp1.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                        End If

                        ' Antipassback runs only when this setting is "1" and only after an
                        ' opening is granted. A blocked door leaves the user's state unchanged.
                        If My.Settings.act_antipassback = "1" Then
                            ' After the loop, puerta10 equals puerta, so on this branch only Case
                            ' "1" can match and es1 is read.
                            Select Case puerta10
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

                            ' es text "S" sets the user's antipassback state to "F", and "E" sets
                            ' it to "D". Any other text, empty included, makes no call.
                            Select Case estadoPuerta1
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door: no slot update, no relay and no antipassback change. The
                        ' row below is still written, with "Puerta Bloqueada" as its result.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If
                ElseIf puerta = "2" Then
                    ' Door 2 uses estinip2, Timer2, usu2, img2, ipp2, rp2 and segaper2. An
                    ' estinip2 text of "1" sends it to the blocked branch.
                    If estinip2.Text <> "1" Then
                        ventcontrol.Timer2.Enabled = True
                        ventcontrol.usu2.Text = nom_usu_term10
                        ' As for door 1, an image error only clears img2 and does not stop the
                        ' grant.
                        Try

                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img2)
                            End If
                        Catch ex As Exception
                            ventcontrol.img2.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp2 selects the controller. A text such as "02" or " 2" equals none of
                        ' the values, so no relay fires while the text still says granted.
                        If ipp2.Text = "1" Then
                            ' Example: rp2 "1" and segaper2 "5" give ActivateRelay(0, 50). Relay 1
                            ' in the form becomes index 0 on the controller.
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        If ipp2.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp2.Text) - 1, Val(segaper2.Text) * 10)
                        End If
                        ' Same antipassback rule as door 1, reading the state text of the door
                        ' just opened.
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "2" on this branch, so es2 is the state text read.
                            Select Case puerta10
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

                            ' "S" sends "F" and "E" sends "D" for id_usu_term10. Other texts leave
                            ' the user's state as it is.
                            Select Case estadoPuerta2
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 2: nothing is opened and no slot is touched, but the access
                        ' row is still stored.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If

                ElseIf puerta = "3" Then
                    ' Door 3 uses estinip3, Timer3, usu3, img3, ipp3, rp3 and segaper3. An
                    ' estinip3 text of "1" blocks it.
                    If estinip3.Text <> "1" Then
                        ventcontrol.Timer3.Enabled = True
                        ventcontrol.usu3.Text = nom_usu_term10
                        ' An image failure blanks img3 only. usu3 has already been filled, so the
                        ' slot still shows the name.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img3)
                            End If
                        Catch ex As Exception
                            ventcontrol.img3.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp3 selects which KBIOMAX control receives the relay command for door
                        ' 3.
                        If ipp3.Text = "1" Then
                            ' Example: rp3 "4" and segaper3 "2" give ActivateRelay(3, 20).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        If ipp3.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                        End If
                        ' Antipassback state changes only with the setting on and the door
                        ' granted.
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 holds "3" here, so es3 supplies the state text.
                            Select Case puerta10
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

                            ' "S" maps to "F" and "E" to "D". An empty es3 makes no call.
                            Select Case estadoPuerta3
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 3 keeps the refusal text for the row, the status bar, the
                        ' balloon and the device display.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If
                ElseIf puerta = "4" Then
                    ' Door 4 uses estinip4, Timer4, usu4, img4, ipp4, rp4 and segaper4. An
                    ' estinip4 text of "1" blocks it.
                    If estinip4.Text <> "1" Then
                        ventcontrol.Timer4.Enabled = True
                        ventcontrol.usu4.Text = nom_usu_term10
                        ' A load error leaves img4 empty rather than showing an earlier user's
                        ' picture.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img4)
                            End If
                        Catch ex As Exception
                            ventcontrol.img4.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp4 selects the controller for door 4. Several doors may name the same
                        ' controller with different relay numbers.
                        If ipp4.Text = "1" Then
                            ' Example: rp4 "3" and segaper4 "10" give ActivateRelay(2, 100).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        If ipp4.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                        End If
                        ' With act_antipassback other than "1", the es text is not read at all.
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "4" on this branch, so es4 is read.
                            Select Case puerta10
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

                            ' Maps es4 "S" to state "F" and "E" to "D". Lowercase "s" or "e" match
                            ' neither case and make no call.
                            Select Case estadoPuerta4
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 4 produces a 20-character status prefix like the other
                        ' results, so the stored Resultado is "Puerta Bloqueada,   ".
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If
                ElseIf puerta = "5" Then

                    ' Door 5 uses estinip5, Timer5, usu5, img5, ipp5, rp5 and segaper5. An
                    ' estinip5 text of "1" blocks it.
                    If estinip5.Text <> "1" Then
                        ventcontrol.Timer5.Enabled = True
                        ventcontrol.usu5.Text = nom_usu_term10
                        ' With no_Foto "1" nothing is loaded, so the Catch never runs for img5.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img5)
                            End If
                        Catch ex As Exception
                            ventcontrol.img5.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp5 selects the KBIOMAX control that drives door 5's relay.
                        If ipp5.Text = "1" Then
                            ' Example: rp5 "2" and segaper5 "1" give ActivateRelay(1, 10).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        If ipp5.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                        End If
                        ' Antipassback again depends on the setting text being exactly "1".
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "5" here, so es5 is the only case that can match.
                            Select Case puerta10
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

                            ' "S" gives "F" and "E" gives "D" for this user. Other texts skip the
                            ' update.
                            Select Case estadoPuerta5
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 5: only the text, the row and the notices change.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If

                ElseIf puerta = "6" Then
                    ' Door 6 uses estinip6, Timer6, usu6, img6, ipp6, rp6 and segaper6. Here the
                    ' photo is loaded before usu6 is filled, and since the Try absorbs image
                    ' errors, usu6 is set either way.
                    If estinip6.Text <> "1" Then
                        ventcontrol.Timer6.Enabled = True
                        ' An image error clears img6 and processing continues with the name and
                        ' the relay.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img6)
                            End If
                        Catch ex As Exception
                            ventcontrol.img6.Image = Nothing
                        End Try
                        ventcontrol.usu6.Text = nom_usu_term10
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp6 selects the controller for door 6.
                        If ipp6.Text = "1" Then
                            ' Example: rp6 "1" and segaper6 "0" give ActivateRelay(0, 0). An empty
                            ' segaper6 also yields 0.
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        If ipp6.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp6.Text) - 1, Val(segaper6.Text) * 10)
                        End If
                        ' Runs only for a granted door 6 with antipassback set to "1".
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "6" on this branch, so es6 supplies the state.
                            Select Case puerta10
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

                            ' Maps es6 "S" to "F" and "E" to "D". Anything else makes no call.
                            Select Case estadoPuerta6
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 6: no relay and no slot update, but the row is still
                        ' stored.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If

                ElseIf puerta = "7" Then
                    ' Door 7 uses estinip7, Timer7, usu7, img7, ipp7, rp7 and segaper7. An
                    ' estinip7 text of "1" blocks it.
                    If estinip7.Text <> "1" Then
                        ventcontrol.Timer7.Enabled = True
                        ventcontrol.usu7.Text = nom_usu_term10
                        ' A failed load only empties img7.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img7)
                            End If
                        Catch ex As Exception
                            ventcontrol.img7.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp7 selects which controller door 7 is wired to.
                        If ipp7.Text = "1" Then
                            ' Example: an empty rp7 is read by Val as 0, so with segaper7 "2" the
                            ' call is ActivateRelay(-1, 20).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        If ipp7.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp7.Text) - 1, Val(segaper7.Text) * 10)
                        End If
                        ' Antipassback for door 7 follows the same setting check.
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "7" here, so es7 is read.
                            Select Case puerta10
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

                            ' "S" sends "F" and "E" sends "D". Other texts leave the state
                            ' unchanged.
                            Select Case estadoPuerta7
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 7 stores "Puerta Bloqueada,   " as its 20-character result.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If
                ElseIf puerta = "8" Then
                    ' Door 8 uses estinip8, Timer8, usu8, img8, ipp8, rp8 and segaper8. An
                    ' estinip8 text of "1" blocks it.
                    If estinip8.Text <> "1" Then
                        ventcontrol.Timer8.Enabled = True
                        ventcontrol.usu8.Text = nom_usu_term10
                        ' Image errors blank img8 and do not abort the grant.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img8)
                            End If
                        Catch ex As Exception
                            ventcontrol.img8.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp8 selects the controller for door 8.
                        If ipp8.Text = "1" Then
                            ' Val reads a leading number with "." as the decimal point, so
                            ' segaper8 "2.5" and rp8 "1" give ActivateRelay(0, 25).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        If ipp8.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp8.Text) - 1, Val(segaper8.Text) * 10)
                        End If
                        ' State is updated only for a granted door 8 with antipassback on.
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "8" on this branch, so es8 is read.
                            Select Case puerta10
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

                            ' Maps es8 "S" to "F" and "E" to "D".
                            Select Case estadoPuerta8
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 8: refusal text only, still written to accesos.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If
                ElseIf puerta = "9" Then
                    ' Door 9 uses estinip9, Timer9, usu9, img9, ipp9, rp9 and segaper9. An
                    ' estinip9 text of "1" blocks it.
                    If estinip9.Text <> "1" Then
                        ventcontrol.Timer9.Enabled = True
                        ventcontrol.usu9.Text = nom_usu_term10
                        ' A load failure leaves img9 empty.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img9)
                            End If
                        Catch ex As Exception
                            ventcontrol.img9.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp9 selects the controller for door 9.
                        If ipp9.Text = "1" Then
                            ' Val stops at the first non-numeric character, so segaper9 "4s" reads
                            ' as 4. With rp9 "3" this gives ActivateRelay(2, 40).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        If ipp9.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                        End If
                        ' Antipassback for door 9 needs the setting text "1".
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "9" here, so es9 is read.
                            Select Case puerta10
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

                            ' "S" maps to "F" and "E" maps to "D". Other texts make no call.
                            Select Case estadoPuerta9
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 9 stores and shows the refusal text.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If

                ElseIf puerta = "10" Then
                    ' Door 10, which is also where a door "0" ends up after the loop. It uses
                    ' estinip10, Timer10, usu10, img10, ipp10, rp10 and segaper10.
                    If estinip10.Text <> "1" Then
                        ventcontrol.Timer10.Enabled = True
                        ventcontrol.usu10.Text = nom_usu_term10
                        ' An image failure blanks img10 only.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img10)
                            End If
                        Catch ex As Exception
                            ventcontrol.img10.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp10 selects the controller. It need not be KBIOMAXctl10, even though
                        ' the tail writes the message to KBIOMAXctl10.
                        If ipp10.Text = "1" Then
                            ' Example: rp10 "2" and segaper10 "6" give ActivateRelay(1, 60).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        If ipp10.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp10.Text) - 1, Val(segaper10.Text) * 10)
                        End If
                        ' Antipassback runs only with the setting on.
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "10" here, including the case where it started as "0",
                            ' so es10 is read.
                            Select Case puerta10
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

                            ' "S" gives "F" and "E" gives "D" for id_usu_term10.
                            Select Case estadoPuerta10
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 10 writes the refusal row like the other doors.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If

                ElseIf puerta = "11" Then
                    ' Door 11 uses estinip11, Timer11, usu11, img11, ipp11, rp11 and segaper11. An
                    ' estinip11 text of "1" blocks it.
                    If estinip11.Text <> "1" Then
                        ventcontrol.Timer11.Enabled = True
                        ventcontrol.usu11.Text = nom_usu_term10
                        ' A bad image only clears img11.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img11)
                            End If
                        Catch ex As Exception
                            ventcontrol.img11.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp11 selects the controller for door 11.
                        If ipp11.Text = "1" Then
                            ' Example: rp11 "4" and segaper11 "1" give ActivateRelay(3, 10).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        If ipp11.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp11.Text) - 1, Val(segaper11.Text) * 10)
                        End If
                        ' Antipassback for door 11 needs the setting text "1".
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "11" here, so es11 is read.
                            Select Case puerta10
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

                            ' Maps "S" to "F" and "E" to "D". Other texts skip the call.
                            Select Case estadoPuerta11
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 11: only the text, the row and the notices.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If
                ElseIf puerta = "12" Then
                    ' Door 12 uses estinip12, Timer12, usu12, img12, ipp12, rp12 and segaper12. An
                    ' estinip12 text of "1" blocks it.
                    If estinip12.Text <> "1" Then
                        ventcontrol.Timer12.Enabled = True
                        ventcontrol.usu12.Text = nom_usu_term10
                        ' A load error leaves img12 blank.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img12)
                            End If
                        Catch ex As Exception
                            ventcontrol.img12.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp12 selects the controller for door 12.
                        If ipp12.Text = "1" Then
                            ' Example: rp12 "1" and segaper12 "8" give ActivateRelay(0, 80).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        If ipp12.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                        End If
                        ' State is changed only for a granted door 12 with the setting on.
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "12" here, so es12 is read.
                            Select Case puerta10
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

                            ' "S" sends "F" and "E" sends "D".
                            Select Case estadoPuerta12
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 12 stores the refusal row.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If
                ElseIf puerta = "13" Then

                    ' Door 13 uses estinip13, Timer13, usu13, img13, ipp13, rp13 and segaper13. An
                    ' estinip13 text of "1" blocks it.
                    If estinip13.Text <> "1" Then
                        ventcontrol.Timer13.Enabled = True
                        ventcontrol.usu13.Text = nom_usu_term10
                        ' An image failure only empties img13.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img13)
                            End If
                        Catch ex As Exception
                            ventcontrol.img13.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp13 selects the controller for door 13.
                        If ipp13.Text = "1" Then
                            ' Example: rp13 "2" and segaper13 "4" give ActivateRelay(1, 40).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        If ipp13.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                        End If
                        ' Antipassback for door 13 follows the same setting check.
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "13" here, so es13 is read.
                            Select Case puerta10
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

                            ' Maps es13 "S" to "F" and "E" to "D".
                            Select Case estadoPuerta13
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 13: refusal text, row and notices only.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If
                ElseIf puerta = "14" Then
                    ' Door 14 uses estinip14, Timer14, usu14, img14, ipp14, rp14 and segaper14. An
                    ' estinip14 text of "1" blocks it.
                    If estinip14.Text <> "1" Then
                        ventcontrol.Timer14.Enabled = True
                        ventcontrol.usu14.Text = nom_usu_term10
                        ' A load error blanks img14 without stopping the grant.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img14)
                            End If
                        Catch ex As Exception
                            ventcontrol.img14.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp14 selects the controller for door 14.
                        If ipp14.Text = "1" Then
                            ' Example: rp14 "3" and segaper14 "5" give ActivateRelay(2, 50).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        If ipp14.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                        End If
                        ' Antipassback runs only with the setting on.
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "14" here, so es14 is read.
                            Select Case puerta10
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

                            ' "S" gives "F" and "E" gives "D". Other texts make no call.
                            Select Case estadoPuerta14
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 14 stores the refusal row.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If
                ElseIf puerta = "15" Then

                    ' Door 15, the highest door handled. It uses estinip15, Timer15, usu15, img15,
                    ' ipp15, rp15 and segaper15.
                    If estinip15.Text <> "1" Then
                        ventcontrol.Timer15.Enabled = True
                        ventcontrol.usu15.Text = nom_usu_term10
                        ' A bad image only clears img15.
                        Try
                            If My.Settings.no_Foto <> "1" Then
                                Bytes_imagen(imagen_u_t_10, "imagen", ventcontrol.img15)
                            End If
                        Catch ex As Exception
                            ventcontrol.img15.Image = Nothing
                        End Try
                        datos_acceso = "Apertura Concedida, " & nom_usu_term10
                        ' ipp15 selects the controller for door 15.
                        If ipp15.Text = "1" Then
                            ' Example: rp15 "1" and segaper15 "3" give ActivateRelay(0, 30).
                            Retorno = KBIOMAXctl1.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "2" Then
                            Retorno = KBIOMAXctl2.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "3" Then
                            Retorno = KBIOMAXctl3.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "4" Then
                            Retorno = KBIOMAXctl4.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "5" Then
                            Retorno = KBIOMAXctl5.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "6" Then
                            Retorno = KBIOMAXctl6.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "7" Then
                            Retorno = KBIOMAXctl7.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "8" Then
                            Retorno = KBIOMAXctl8.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "9" Then
                            Retorno = KBIOMAXctl9.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "10" Then
                            Retorno = KBIOMAXctl10.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "11" Then
                            Retorno = KBIOMAXctl11.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "12" Then
                            Retorno = KBIOMAXctl12.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "13" Then
                            Retorno = KBIOMAXctl13.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "14" Then
                            Retorno = KBIOMAXctl14.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        If ipp15.Text = "15" Then
                            Retorno = KBIOMAXctl15.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                        End If
                        ' Antipassback for door 15 needs the setting text "1".
                        If My.Settings.act_antipassback = "1" Then
                            ' puerta10 is "15" here, so es15 is read.
                            Select Case puerta10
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

                            ' Maps "S" to "F" and "E" to "D".
                            Select Case estadoPuerta15
                                Case "S"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "F")
                                Case "E"
                                    CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term10, "D")
                            End Select
                        End If
                    Else
                        ' Blocked door 15 writes the refusal row like the others.
                        datos_acceso = "Puerta Bloqueada,   " & nom_usu_term10
                    End If
                Else
                    ' Any door text outside "1" to "15" lands here, for example "16" or "00".
                    ' Nothing is opened, and the row below is still written with "Puerta Erronea,
                    ' ".
                    datos_acceso = "Puerta Erronea,     " & nom_usu_term10

                End If

                '******************** GUARDO EL ACCESO ANTES DE QUE SE BORRE EL USUARIO *************
                Dim sFecha As String


                ' One timestamp feeds both the date and the time columns, so they cannot straddle
                ' midnight between two Now calls.
                Dim ahora As Date = Now
                ' Four-digit year, then two-digit month and day. In .NET custom formats "/" is
                ' replaced by the current culture's date separator.
                sFecha = Format(ahora.Date, "yyyy/MM/dd")


                ' Any failure from Open to ExecuteNonQuery is logged through insertar_notificacion
                ' with "0". It does not stop the status bar and balloon updates below.
                Try
                    Dim sNotificacion As String

                    ' Every result prefix on this path is padded to exactly 20 characters, so this
                    ' keeps the status and drops the name, which has its own column. For example,
                    ' "Apertura Concedida, " is 8 + 1 + 9 + 1 + 1 = 20 characters.
                    sNotificacion = Mid(datos_acceso, 1, 20)
                    ' MySqlConnection.Open throws on a connection that is already open, so it
                    ' is closed first; closing an already closed connection does nothing. If
                    ' dbCon is Nothing, Open throws and the Catch below logs it.
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    ' A new command is made for each call. The values go in as named parameters,
                    ' so the user name is never spliced into the SQL text.
                    Dim dbComm As MySqlCommand = New MySqlCommand

                    With dbComm
                        .CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                        ' If(x, "") sends an empty string when the field is Nothing. The same
                        ' applies to the name and the door below.
                        .Parameters.AddWithValue("@codusuario", If(id_usu_term10, ""))
                        .Parameters.AddWithValue("@usuario", If(nom_usu_term10, ""))
                        .Parameters.AddWithValue("@fecha", sFecha)
                        ' TimeSpan.ToString gives hh:mm:ss plus seven fractional digits when there
                        ' are any, for example 14:05:09.1234567.
                        .Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                        ' Stores puerta10, which the loop has already turned from "0" into "10".
                        .Parameters.AddWithValue("@puerta", If(puerta10, ""))
                        .Parameters.AddWithValue("@resultado", sNotificacion)
                        .CommandType = CommandType.Text
                        .Connection = dbCon
                    End With
                    ' Inserts one row per door-access call, whether it was granted, blocked or
                    ' wrong.
                    dbComm.ExecuteNonQuery()

                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                Finally
                    ' Closed in Finally, so the connection is released after both success and
                    ' failure.
                    If Not dbCon Is Nothing Then dbCon.Close()
                End Try
                ' Now is read again here, so the shown time can differ from the stored hora by
                ' however long the insert took.
                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta10 & " por " & nom_usu_term10 & " a las " & Now & ", resultado: " & datos_acceso


                'MUESTRO EN EL TASK BAR LA ULTIMA NOTIFICACION
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                ' Builds the balloon text from the same parts as the status bar, without the
                ' "Ultimo Acceso" lead.
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta10 & " por " & nom_usu_term10 & " a las " & Now & ", resultado: " & datos_acceso

                ' no_globos "1" suppresses only the popup. The title and text are still updated.
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(10)
                End If

                '*************FIN GUARDADO ******************************************************

                '***************ESTE ACCESO ES DENEGADO PORQUE NO EXISTE EL FICHADOR**********
            Case "0,1,2,no"

                ' Refusal path: no door is opened and no slot or antipassback state changes. The
                ' prefix is padded to 20 characters like the others.
                datos_acceso = "ACCESO DENEGADO,    " & nom_usu_term10
                '******************** GUARDO EL ACCESO ANTES DE QUE SE BORRE EL USUARIO *************

                Dim sFecha As String


                Dim ahora As Date = Now
                ' Same date format as the grant path, taken from a single Now so the date and time
                ' agree.
                sFecha = Format(ahora.Date, "yyyy/MM/dd")
                ' Open sits inside the Try below, so a failure is only logged.
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                Dim sNotificacion As String

                ' "ACCESO DENEGADO,    " is 16 characters plus four spaces, so the stored result
                ' is the status alone.
                sNotificacion = Mid(datos_acceso, 1, 20)


                ' Built before the Try. Only Open and the insert are guarded.
                Dim dbComm As MySqlCommand = New MySqlCommand

                Try
                    ' Opened inside the Try here, unlike the grant path, which opens before
                    ' building the command.
                    dbCon.Open()
                    With dbComm
                        .CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                        .Parameters.AddWithValue("@codusuario", If(id_usu_term10, ""))
                        .Parameters.AddWithValue("@usuario", If(nom_usu_term10, ""))
                        .Parameters.AddWithValue("@fecha", sFecha)
                        .Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                        .Parameters.AddWithValue("@puerta", If(puerta10, ""))
                        .Parameters.AddWithValue("@resultado", sNotificacion)
                        .CommandType = CommandType.Text
                        .Connection = dbCon
                    End With

                    dbComm.ExecuteNonQuery()
                Catch ex As Exception
                    ' Errors on this path are tagged "ShowWelcome10 - ", while the grant path uses
                    ' "Error ".
                    insertar_notificacion("ShowWelcome10 - " & ex.ToString, "0")
                End Try


                ' Runs after the Try on both success and failure, leaving the connection closed
                ' for the next call.
                dbCon.Close()

                ' Same status-bar text as the grant path, with the refusal as the result.
                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta10 & " por " & nom_usu_term10 & " a las " & Now & ", resultado: " & datos_acceso
                'MUESTRO EN EL TASK BAR LA ULTIMA NOTIFICACION
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta10 & " por " & nom_usu_term10 & " a las " & Now & ", resultado: " & datos_acceso

                ' The balloon is shown only when no_globos is not "1".
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(10)
                End If

                '*************FIN GUARDADO ******************************************************
                '***************FIN ACCESO ES DENEGADO PORQUE NO EXISTE EL FICHADOR**********

            Case Else
                ' Only resets the timeout. datos_acceso stays empty, so the tail shows no result
                ' text, or "ACCESO DENEGADO" when a door is set, and skips the device display.
                tTOutFinMis = 10

        End Select

        ' An empty name means no user was identified. The panel then shows the access code
        ' cod_acc_term_10 instead and leaves its date, terminal, type and photo fields as they
        ' were.
        If nom_usu_term10 <> "" Then
            'MOSTRAR LOS DATOS MEDIANTE ULTIMO ACCESO-------------------
            ult_Acceso.usu_e.Text = nom_usu_term10
            ' Takes a fresh Now for the panel, separate from the stored row's time.
            ult_Acceso.fecha_E.Text = Now
            ' Mirrors the name onto this form's own usu_e.
            usu_e.Text = nom_usu_term10
            ' desc10 supplies the terminal label shown in the panel and later in term_mostrar.
            ult_Acceso.t_e.Text = desc10.Text
            ' With a door set the type shown is "Acceso", as tipo_mostrar gets below.
            ult_Acceso.tipo_e.Text = If(puerta10 <> "0" And puerta10 <> 0, "Acceso", tipo10)
            Try

                ' A load failure only blanks foto_e. With no_Foto set to "1" it is not
                ' touched.
                If My.Settings.no_Foto <> "1" Then
                    Bytes_imagen(imagen_u_t_10, "imagen", ult_Acceso.foto_e)
                End If
            Catch
                ult_Acceso.foto_e.Image = Nothing
            End Try

        Else
            ' No user name: the code from cod_acc_term_10 is shown in both name fields instead.
            ult_Acceso.usu_e.Text = cod_acc_term_10
            usu_e.Text = cod_acc_term_10
        End If
        '-----------------------------------------------------------------


        If puerta10 <> "0" And puerta10 <> 0 Then
            If datos_acceso <> "" Then
                ' Example: door 3 granted gives "Puerta Nº 3 resultado: Apertura Concedida, U".
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta10 & " resultado: " & datos_acceso
            Else
                ' A set door with an empty result, which Case Else can produce, is shown as
                ' refused.
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta10 & " resultado: " & "ACCESO DENEGADO"
            End If

        Else
            ' With no door, the panel shows the menu-state text as it is, which may be empty.
            ult_Acceso.datos_e.Text = datos_acceso

        End If

        'esta funcion reubica la patella con los datos de mostrar--esta en cuenta controlArch-
        'guarda y mueve lo datos dentro de la patella
        reubicacion_De_Datos()

        ' usu_mostrar and the other *_mostrar fields are set after reubicacion_De_Datos runs, so
        ' if it reads them it sees the previous call's values.
        usu_mostrar = nom_usu_term10


        ' puerta10 is tested both as text and as a number, so "0" and texts such as "00" or " 0"
        ' all count as no door. And does not short-circuit, so both comparisons are always
        ' evaluated.
        If puerta10 <> "0" And puerta10 <> 0 Then
            ' tipo10 becomes "Acceso" here, and this is the value tipo_mostrar and the tt10 check
            ' below see. It is set back to "Fichaje" at the end.
            tipo10 = "Acceso"
            If datos_acceso <> "" Then
                ' Same text as the panel's datos_e, kept for the notification and the *_mostrar
                ' fields.
                datos_mostrar = "Puerta Nº " & puerta10 & " resultado: " & datos_acceso
            Else
                datos_mostrar = "Puerta Nº " & puerta10 & " resultado: " & "ACCESO DENEGADO"
            End If

        Else
            ' No door: the menu-state text is kept as it is.
            datos_mostrar = datos_acceso
        End If
        ' Another fresh Now, so the panel, the row and this field may differ by a few
        ' milliseconds.
        fecha_mostrar = Now
        ' Uses the same desc10 label as the panel's t_e.
        term_mostrar = desc10.Text
        ' Takes tipo10 after the change above: "Acceso" for a door and otherwise the value the
        ' caller left.
        tipo_mostrar = tipo10

        ' Keeps the user's image data for display, even when no_Foto stopped it from being loaded
        ' here.
        imagen_mostrar = imagen_u_t_10

        ' Only a non-empty result is sent, and always to terminal 10's own device, KBIOMAXctl10,
        ' whichever controller fired the relay.
        If datos_acceso <> "" Then
            Retorno = KBIOMAXctl10.WriteDisplay2(datos_acceso, 35, 2)
        End If
        ' Set on every path that reaches here, so Case Else's own assignment has no extra effect.
        tTOutFinMis = 10

        ' With seg_fich10 "1" the menu state and the user id are left untouched. Any other value,
        ' including the "0" set by the clock-in case, resets them here.
        If seg_fich10 <> "1" Then
            ' Back to the root menu state for the next reading on terminal 10.
            num_menu_term_10 = "0"
            ' Timer16 is started only on this reset path.
            Timer16.Enabled = True

            ' The id survives only when tt10 is "2" and the call was a door access. For example,
            ' tt10 "2" with puerta10 "4" keeps the id, while tt10 "1" or a menu-only call sets it
            ' to "----".
            If tt10.Text = "2" And tipo10 = "Acceso" Then
            Else
                id_usu_term10 = "----"
            End If

        Else
        End If

        ' Reset on every path that reaches here, whatever seg_fich10 holds, so the next call
        ' starts with no door and type "Fichaje". The notification that follows is stored with
        ' "1", unlike the error entries, which use "0".
        puerta10 = "0"
        tipo10 = "Fichaje"

        '-------------INSERTA EN LA TABLA NOTIFICACION ------------------------------------
        insertar_notificacion("Terminal 10 - " & datos_mostrar & " - " & datos_acceso, "1")


    End Sub

End Class
