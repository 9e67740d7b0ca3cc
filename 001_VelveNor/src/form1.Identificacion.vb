Imports MySql.Data.MySqlClient
Imports System.Net
Imports NITGEN.SDK.NBioBSP

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resultado de una identificacion en el terminal 1 (copia de ShowWelcome3 con los datos del terminal 1).
    ''' </summary>
    Private Sub ShowWelcome(ByVal sUserName As String)

        Dim result As Byte

        Dim TextCaption1 As String
        Dim eS3, eS4, eS5, eS6, eS7, eS8, eS9, eS10, eS11, eS13, eS14, eS15, eS16, eS17, eS18 As String
        Select Case num_menu_term_1
            Case "0,0,2,1"
                Exit Sub
            Case "0,0,2,1,1"
                TextCaption1 = estinciden_term1 & " Inci N" & inci_term1 & ": " & nom_usu_term1
            Case "0,0b,2,1,1"
                TextCaption1 = estinciden_term1 & " N" & inci_term1 & ": " & nom_usu_term1
            Case "0,2,1"
                TextCaption1 = tiempo_fichaje_term1 & " " & Estado & ": " & nom_usu_term1
            Case "0,2,2,2,si"
                TextCaption1 = tiempo_fichaje_term1 & " " & Estado & ": " & nom_usu_term1
                seg_fich = "0"
            Case "0,1,2,si"
                Do

                    Select Case puerta

                        Case "0"
                            puerta = "1"

                        Case "1"  '' PUERTA 1

                            If estinip1.Text <> "1" Then
                                ventcontrol.Timer1.Enabled = True

                                ventcontrol.usu1.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img1)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img1.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
                                If ipp1.Text = "1" Then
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
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta
                                        Case "1"
                                            eS4 = es1.Text
                                        Case "2"
                                            eS4 = es2.Text
                                        Case "3"
                                            eS4 = Me.es3.Text
                                        Case "4"
                                            eS4 = Me.es4.Text
                                        Case "5"
                                            eS4 = Me.es5.Text
                                        Case "6"
                                            eS4 = Me.es6.Text
                                        Case "7"
                                            eS4 = Me.es7.Text
                                        Case "8"
                                            eS4 = Me.es8.Text
                                        Case "9"
                                            eS4 = Me.es9.Text
                                        Case "10"
                                            eS4 = Me.es10.Text
                                        Case "11"
                                            eS4 = Me.es11.Text
                                        Case "12"
                                            eS4 = es12.Text
                                        Case "13"
                                            eS4 = Me.es13.Text
                                        Case "14"
                                            eS4 = Me.es14.Text
                                        Case "15"
                                            eS4 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS4

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "2" '' PUERTA 2

                            If estinip2.Text <> "1" Then
                                ventcontrol.Timer2.Enabled = True

                                ventcontrol.usu2.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img2)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img2.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
                                If ipp2.Text = "1" Then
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

                                    Select Case puerta
                                        Case "1"
                                            eS3 = es1.Text
                                        Case "2"
                                            eS3 = es2.Text
                                        Case "3"
                                            eS3 = Me.es3.Text
                                        Case "4"
                                            eS3 = Me.es4.Text
                                        Case "5"
                                            eS3 = Me.es5.Text
                                        Case "6"
                                            eS3 = Me.es6.Text
                                        Case "7"
                                            eS3 = Me.es7.Text
                                        Case "8"
                                            eS3 = Me.es8.Text
                                        Case "9"
                                            eS3 = Me.es9.Text
                                        Case "10"
                                            eS3 = Me.es10.Text
                                        Case "11"
                                            eS3 = Me.es11.Text
                                        Case "12"
                                            eS3 = es12.Text
                                        Case "13"
                                            eS3 = Me.es13.Text
                                        Case "14"
                                            eS3 = Me.es14.Text
                                        Case "15"
                                            eS3 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS3

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select

                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "3" '' PUERTA 3

                            If estinip3.Text <> "1" Then
                                ventcontrol.Timer3.Enabled = True
                                ventcontrol.usu3.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img3)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img3.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS5 = es1.Text
                                        Case "2"
                                            eS5 = es2.Text
                                        Case "3"
                                            eS5 = Me.es3.Text
                                        Case "4"
                                            eS5 = Me.es4.Text
                                        Case "5"
                                            eS5 = Me.es5.Text
                                        Case "6"
                                            eS5 = Me.es6.Text
                                        Case "7"
                                            eS5 = Me.es7.Text
                                        Case "8"
                                            eS5 = Me.es8.Text
                                        Case "9"
                                            eS5 = Me.es9.Text
                                        Case "10"
                                            eS5 = Me.es10.Text
                                        Case "11"
                                            eS5 = Me.es11.Text
                                        Case "12"
                                            eS5 = es12.Text
                                        Case "13"
                                            eS5 = Me.es13.Text
                                        Case "14"
                                            eS5 = Me.es14.Text
                                        Case "15"
                                            eS5 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS5

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "4" '' PUERTA 4

                            If estinip4.Text <> "1" Then
                                ventcontrol.Timer4.Enabled = True
                                ventcontrol.usu4.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img4)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img4.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS6 = es1.Text
                                        Case "2"
                                            eS6 = es2.Text
                                        Case "3"
                                            eS6 = Me.es3.Text
                                        Case "4"
                                            eS6 = Me.es4.Text
                                        Case "5"
                                            eS6 = Me.es5.Text
                                        Case "6"
                                            eS6 = Me.es6.Text
                                        Case "7"
                                            eS6 = Me.es7.Text
                                        Case "8"
                                            eS6 = Me.es8.Text
                                        Case "9"
                                            eS6 = Me.es9.Text
                                        Case "10"
                                            eS6 = Me.es10.Text
                                        Case "11"
                                            eS6 = Me.es11.Text
                                        Case "12"
                                            eS6 = es12.Text
                                        Case "13"
                                            eS6 = Me.es13.Text
                                        Case "14"
                                            eS6 = Me.es14.Text
                                        Case "15"
                                            eS6 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS6

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "5" '' PUERTA 5

                            If estinip5.Text <> "1" Then
                                ventcontrol.Timer5.Enabled = True
                                ventcontrol.usu5.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img5)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img5.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS7 = es1.Text
                                        Case "2"
                                            eS7 = es2.Text
                                        Case "3"
                                            eS7 = Me.es3.Text
                                        Case "4"
                                            eS7 = Me.es4.Text
                                        Case "5"
                                            eS7 = Me.es5.Text
                                        Case "6"
                                            eS7 = Me.es6.Text
                                        Case "7"
                                            eS7 = Me.es7.Text
                                        Case "8"
                                            eS7 = Me.es8.Text
                                        Case "9"
                                            eS7 = Me.es9.Text
                                        Case "10"
                                            eS7 = Me.es10.Text
                                        Case "11"
                                            eS7 = Me.es11.Text
                                        Case "12"
                                            eS7 = es12.Text
                                        Case "13"
                                            eS7 = Me.es13.Text
                                        Case "14"
                                            eS7 = Me.es14.Text
                                        Case "15"
                                            eS7 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS7

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "6" '' PUERTA 6

                            If estinip6.Text <> "1" Then
                                ventcontrol.Timer6.Enabled = True
                                ventcontrol.usu6.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img6)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img6.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS8 = es1.Text
                                        Case "2"
                                            eS8 = es2.Text
                                        Case "3"
                                            eS8 = Me.es3.Text
                                        Case "4"
                                            eS8 = Me.es4.Text
                                        Case "5"
                                            eS8 = Me.es5.Text
                                        Case "6"
                                            eS8 = Me.es6.Text
                                        Case "7"
                                            eS8 = Me.es7.Text
                                        Case "8"
                                            eS8 = Me.es8.Text
                                        Case "9"
                                            eS8 = Me.es9.Text
                                        Case "10"
                                            eS8 = Me.es10.Text
                                        Case "11"
                                            eS8 = Me.es11.Text
                                        Case "12"
                                            eS8 = es12.Text
                                        Case "13"
                                            eS8 = Me.es13.Text
                                        Case "14"
                                            eS8 = Me.es14.Text
                                        Case "15"
                                            eS8 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS8

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "7" '' PUERTA 7

                            If estinip7.Text <> "1" Then
                                ventcontrol.Timer7.Enabled = True
                                ventcontrol.usu7.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img7)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img7.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS9 = es1.Text
                                        Case "2"
                                            eS9 = es2.Text
                                        Case "3"
                                            eS9 = Me.es3.Text
                                        Case "4"
                                            eS9 = Me.es4.Text
                                        Case "5"
                                            eS9 = Me.es5.Text
                                        Case "6"
                                            eS9 = Me.es6.Text
                                        Case "7"
                                            eS9 = Me.es7.Text
                                        Case "8"
                                            eS9 = Me.es8.Text
                                        Case "9"
                                            eS9 = Me.es9.Text
                                        Case "10"
                                            eS9 = Me.es10.Text
                                        Case "11"
                                            eS9 = Me.es11.Text
                                        Case "12"
                                            eS9 = es12.Text
                                        Case "13"
                                            eS9 = Me.es13.Text
                                        Case "14"
                                            eS9 = Me.es14.Text
                                        Case "15"
                                            eS9 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS9

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "8" '' PUERTA 8

                            If estinip8.Text <> "1" Then
                                ventcontrol.Timer8.Enabled = True
                                ventcontrol.usu8.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img8)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img8.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS10 = es1.Text
                                        Case "2"
                                            eS10 = es2.Text
                                        Case "3"
                                            eS10 = Me.es3.Text
                                        Case "4"
                                            eS10 = Me.es4.Text
                                        Case "5"
                                            eS10 = Me.es5.Text
                                        Case "6"
                                            eS10 = Me.es6.Text
                                        Case "7"
                                            eS10 = Me.es7.Text
                                        Case "8"
                                            eS10 = Me.es8.Text
                                        Case "9"
                                            eS10 = Me.es9.Text
                                        Case "10"
                                            eS10 = Me.es10.Text
                                        Case "11"
                                            eS10 = Me.es11.Text
                                        Case "12"
                                            eS10 = es12.Text
                                        Case "13"
                                            eS10 = Me.es13.Text
                                        Case "14"
                                            eS10 = Me.es14.Text
                                        Case "15"
                                            eS10 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS10

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "9" '' PUERTA 9

                            If estinip9.Text <> "1" Then
                                ventcontrol.Timer9.Enabled = True
                                ventcontrol.usu9.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img9)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img9.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS11 = es1.Text
                                        Case "2"
                                            eS11 = es2.Text
                                        Case "3"
                                            eS11 = Me.es3.Text
                                        Case "4"
                                            eS11 = Me.es4.Text
                                        Case "5"
                                            eS11 = Me.es5.Text
                                        Case "6"
                                            eS11 = Me.es6.Text
                                        Case "7"
                                            eS11 = Me.es7.Text
                                        Case "8"
                                            eS11 = Me.es8.Text
                                        Case "9"
                                            eS11 = Me.es9.Text
                                        Case "10"
                                            eS11 = Me.es10.Text
                                        Case "11"
                                            eS11 = Me.es11.Text
                                        Case "12"
                                            eS11 = es12.Text
                                        Case "13"
                                            eS11 = Me.es13.Text
                                        Case "14"
                                            eS11 = Me.es14.Text
                                        Case "15"
                                            eS11 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS11

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "10" '' PUERTA 10

                            If estinip10.Text <> "1" Then
                                ventcontrol.Timer10.Enabled = True
                                ventcontrol.usu10.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img10)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img10.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS13 = es1.Text
                                        Case "2"
                                            eS13 = es2.Text
                                        Case "3"
                                            eS13 = Me.es3.Text
                                        Case "4"
                                            eS13 = Me.es4.Text
                                        Case "5"
                                            eS13 = Me.es5.Text
                                        Case "6"
                                            eS13 = Me.es6.Text
                                        Case "7"
                                            eS13 = Me.es7.Text
                                        Case "8"
                                            eS13 = Me.es8.Text
                                        Case "9"
                                            eS13 = Me.es9.Text
                                        Case "10"
                                            eS13 = Me.es10.Text
                                        Case "11"
                                            eS13 = Me.es11.Text
                                        Case "12"
                                            eS13 = es12.Text
                                        Case "13"
                                            eS13 = Me.es13.Text
                                        Case "14"
                                            eS13 = Me.es14.Text
                                        Case "15"
                                            eS13 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS13

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "11" '' PUERTA 11

                            If estinip11.Text <> "1" Then
                                ventcontrol.Timer11.Enabled = True
                                ventcontrol.usu11.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img11)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img11.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS14 = es1.Text
                                        Case "2"
                                            eS14 = es2.Text
                                        Case "3"
                                            eS14 = Me.es3.Text
                                        Case "4"
                                            eS14 = Me.es4.Text
                                        Case "5"
                                            eS14 = Me.es5.Text
                                        Case "6"
                                            eS14 = Me.es6.Text
                                        Case "7"
                                            eS14 = Me.es7.Text
                                        Case "8"
                                            eS14 = Me.es8.Text
                                        Case "9"
                                            eS14 = Me.es9.Text
                                        Case "10"
                                            eS14 = Me.es10.Text
                                        Case "11"
                                            eS14 = Me.es11.Text
                                        Case "12"
                                            eS14 = es12.Text
                                        Case "13"
                                            eS14 = Me.es13.Text
                                        Case "14"
                                            eS14 = Me.es14.Text
                                        Case "15"
                                            eS14 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS14

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "12" '' PUERTA 12

                            If estinip12.Text <> "1" Then
                                ventcontrol.Timer12.Enabled = True
                                ventcontrol.usu12.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img12)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img12.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS15 = es1.Text
                                        Case "2"
                                            eS15 = es2.Text
                                        Case "3"
                                            eS15 = Me.es3.Text
                                        Case "4"
                                            eS15 = Me.es4.Text
                                        Case "5"
                                            eS15 = Me.es5.Text
                                        Case "6"
                                            eS15 = Me.es6.Text
                                        Case "7"
                                            eS15 = Me.es7.Text
                                        Case "8"
                                            eS15 = Me.es8.Text
                                        Case "9"
                                            eS15 = Me.es9.Text
                                        Case "10"
                                            eS15 = Me.es10.Text
                                        Case "11"
                                            eS15 = Me.es11.Text
                                        Case "12"
                                            eS15 = es12.Text
                                        Case "13"
                                            eS15 = Me.es13.Text
                                        Case "14"
                                            eS15 = Me.es14.Text
                                        Case "15"
                                            eS15 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS15

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "13" '' PUERTA 13

                            If estinip13.Text <> "1" Then
                                ventcontrol.Timer13.Enabled = True
                                ventcontrol.usu13.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img13)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img13.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS16 = es1.Text
                                        Case "2"
                                            eS16 = es2.Text
                                        Case "3"
                                            eS16 = Me.es3.Text
                                        Case "4"
                                            eS16 = Me.es4.Text
                                        Case "5"
                                            eS16 = Me.es5.Text
                                        Case "6"
                                            eS16 = Me.es6.Text
                                        Case "7"
                                            eS16 = Me.es7.Text
                                        Case "8"
                                            eS16 = Me.es8.Text
                                        Case "9"
                                            eS16 = Me.es9.Text
                                        Case "10"
                                            eS16 = Me.es10.Text
                                        Case "11"
                                            eS16 = Me.es11.Text
                                        Case "12"
                                            eS16 = es12.Text
                                        Case "13"
                                            eS16 = Me.es13.Text
                                        Case "14"
                                            eS16 = Me.es14.Text
                                        Case "15"
                                            eS16 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS16

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "14" '' PUERTA 14

                            If estinip14.Text <> "1" Then
                                ventcontrol.Timer14.Enabled = True
                                ventcontrol.usu14.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img14)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img14.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS17 = es1.Text
                                        Case "2"
                                            eS17 = es2.Text
                                        Case "3"
                                            eS17 = Me.es3.Text
                                        Case "4"
                                            eS17 = Me.es4.Text
                                        Case "5"
                                            eS17 = Me.es5.Text
                                        Case "6"
                                            eS17 = Me.es6.Text
                                        Case "7"
                                            eS17 = Me.es7.Text
                                        Case "8"
                                            eS17 = Me.es8.Text
                                        Case "9"
                                            eS17 = Me.es9.Text
                                        Case "10"
                                            eS17 = Me.es10.Text
                                        Case "11"
                                            eS17 = Me.es11.Text
                                        Case "12"
                                            eS17 = es12.Text
                                        Case "13"
                                            eS17 = Me.es13.Text
                                        Case "14"
                                            eS17 = Me.es14.Text
                                        Case "15"
                                            eS17 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS17

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do
                        Case "15" '' PUERTA 15

                            If estinip15.Text <> "1" Then
                                ventcontrol.Timer15.Enabled = True
                                ventcontrol.usu15.Text = nom_usu_term1
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_1, "imagen", ventcontrol.img15)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img15.Image = Nothing
                                End Try
                                TextCaption1 = "Apertura Concedida, " & nom_usu_term1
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

                                    Select Case puerta
                                        Case "1"
                                            eS18 = es1.Text
                                        Case "2"
                                            eS18 = es2.Text
                                        Case "3"
                                            eS18 = Me.es3.Text
                                        Case "4"
                                            eS18 = Me.es4.Text
                                        Case "5"
                                            eS18 = Me.es5.Text
                                        Case "6"
                                            eS18 = Me.es6.Text
                                        Case "7"
                                            eS18 = Me.es7.Text
                                        Case "8"
                                            eS18 = Me.es8.Text
                                        Case "9"
                                            eS18 = Me.es9.Text
                                        Case "10"
                                            eS18 = Me.es10.Text
                                        Case "11"
                                            eS18 = Me.es11.Text
                                        Case "12"
                                            eS18 = es12.Text
                                        Case "13"
                                            eS18 = Me.es13.Text
                                        Case "14"
                                            eS18 = Me.es14.Text
                                        Case "15"
                                            eS18 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS18

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term1, "D")

                                    End Select
                                End If
                            Else
                                TextCaption1 = "Puerta Bloqueada,   " & nom_usu_term1
                            End If
                            Exit Do

                        Case Else
                            TextCaption1 = "Puerta Erronea,     " & nom_usu_term1
                            Exit Do
                    End Select
                Loop

                Dim ahora As Date = Now
                Dim fecha As String = Format(ahora.Date, "yyyy/MM/dd")
                Dim montexto As String = Mid(TextCaption1, 1, 20)

                If dbCon Is Nothing = False Then dbCon.Close()
                Try
                    dbCon.Open()
                    Dim comd As New MySqlCommand
                    comd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    comd.Parameters.AddWithValue("@codusuario", If(id_usu_term1, ""))
                    comd.Parameters.AddWithValue("@usuario", If(nom_usu_term1, ""))
                    comd.Parameters.AddWithValue("@fecha", fecha)
                    comd.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                    comd.Parameters.AddWithValue("@puerta", If(puerta, ""))
                    comd.Parameters.AddWithValue("@resultado", If(montexto, ""))
                    comd.CommandType = CommandType.Text
                    comd.Connection = dbCon
                    comd.ExecuteNonQuery()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                End Try
                dbCon.Close()

                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta & " por " & nom_usu_term1 & " a las " & Now & ", resultado: " & TextCaption1
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta & " por " & nom_usu_term1 & " a las " & Now & ", resultado: " & TextCaption1
                If My.Settings.no_globos = "1" Then Else NotifyIcon1.ShowBalloonTip(10)
            Case "0,1,2,no"
                TextCaption1 = "ACCESO DENEGADO,    " & nom_usu_term1

                Dim ahora As Date = Now
                Dim fecha As String = Format(ahora.Date, "yyyy/MM/dd")
                Dim montexto As String = Mid(TextCaption1, 1, 20)

                If dbCon Is Nothing = False Then dbCon.Close()
                Try
                    dbCon.Open()
                    Dim comd As New MySqlCommand
                    comd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    comd.Parameters.AddWithValue("@codusuario", If(id_usu_term1, ""))
                    comd.Parameters.AddWithValue("@usuario", If(nom_usu_term1, ""))
                    comd.Parameters.AddWithValue("@fecha", fecha)
                    comd.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                    comd.Parameters.AddWithValue("@puerta", If(puerta, ""))
                    comd.Parameters.AddWithValue("@resultado", If(montexto, ""))
                    comd.CommandType = CommandType.Text
                    comd.Connection = dbCon
                    comd.ExecuteNonQuery()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                End Try
                dbCon.Close()

                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta & " por " & nom_usu_term1 & " a las " & Now & ", resultado: " & TextCaption1
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta & " por " & nom_usu_term1 & " a las " & Now & ", resultado: " & TextCaption1
                If My.Settings.no_globos = "1" Then Else NotifyIcon1.ShowBalloonTip(10)
        End Select

        tTOutFinMis = 10

        If nom_usu_term1 <> "" Then
            ult_Acceso.usu_e.Text = nom_usu_term1
            ult_Acceso.fecha_E.Text = Now
            usu_e.Text = nom_usu_term1
            ult_Acceso.t_e.Text = desc1.Text
            ult_Acceso.tipo_e.Text = If(puerta <> "0" And puerta <> 0, "Acceso", tipo)
            Try
                If My.Settings.no_Foto = "1" Then
                Else
                    Bytes_imagen(imagen_u_t_1, "imagen", ult_Acceso.foto_e)
                End If
            Catch
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else
            ult_Acceso.usu_e.Text = cod_acc_term_1
            usu_e.Text = cod_acc_term_1
        End If

        If puerta <> "0" And puerta <> 0 Then
            If TextCaption1 <> "" Then
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta & " resultado: " & TextCaption1
            Else
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta & " resultado: ACCESO DENEGADO"
            End If
        Else
            ult_Acceso.datos_e.Text = TextCaption1
        End If
        reubicacion_De_Datos()
        ' La ventana del ultimo acceso: la cierra el reloj del terminal 1 (Timer22) al volver al reposo.
        If My.Settings.mostrar_ult_reg = "1" Then ult_Acceso_2.Show()

        usu_mostrar = nom_usu_term1
        If puerta <> "0" And puerta <> 0 Then
            tipo = "Acceso"
            If TextCaption1 <> "" Then
                datos_mostrar = "Puerta Nº " & puerta & " resultado: " & TextCaption1
            Else
                datos_mostrar = "Puerta Nº " & puerta & " resultado: ACCESO DENEGADO"
            End If
        Else
            datos_mostrar = TextCaption1
        End If
        fecha_mostrar = CStr(Now)
        term_mostrar = desc1.Text
        tipo_mostrar = tipo
        imagen_mostrar = imagen_u_t_1

        If TextCaption1 <> "" Then result = KBIOMAXctl1.WriteDisplay2(TextCaption1, 35, 2)
        num_menu_term_1 = "0"

        If seg_fich <> "1" Then
            Timer2.Enabled = True
            num_menu_term_1 = "0"
            cod_acc_term_1 = ""
            If tt1.Text = "2" And tipo = "Acceso" Then
            Else
                id_usu_term1 = "----"
            End If
        Else
        End If
        tipo = "Fichaje"
        puerta = "0"
        insertar_notificacion("Terminal 1 - " & datos_mostrar & " - " & TextCaption1, "1")
    End Sub

    ''' <summary>
    ''' Resultado de una identificacion en el terminal 2 (copia de ShowWelcome3 con los datos del terminal 2).
    ''' </summary>
    Private Sub ShowWelcome2(ByVal sUserName As String)

        Dim result As Byte

        Dim TextCaption2 As String
        Dim eS3, eS4, eS5, eS6, eS7, eS8, eS9, eS10, eS11, eS13, eS14, eS15, eS16, eS17, eS18 As String
        Select Case num_menu_term_2
            Case "0,0,2,1"
                Exit Sub
            Case "0,0,2,1,1"
                TextCaption2 = estinciden_term2 & " Inci N" & inci_term2 & ": " & nom_usu_term2
            Case "0,0b,2,1,1"
                TextCaption2 = estinciden_term2 & " N" & inci_term2 & ": " & nom_usu_term2
            Case "0,2,1"
                TextCaption2 = tiempo_fichaje_term2 & " " & Estado2 & ": " & nom_usu_term2
            Case "0,2,2,2,si"
                TextCaption2 = tiempo_fichaje_term2 & " " & Estado2 & ": " & nom_usu_term2
                seg_fich2 = "0"
            Case "0,1,2,si"
                Do

                    Select Case puerta2

                        Case "0"
                            puerta2 = "2"

                        Case "1"  '' PUERTA 1

                            If estinip1.Text <> "1" Then
                                ventcontrol.Timer1.Enabled = True

                                ventcontrol.usu1.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img1)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img1.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
                                If ipp1.Text = "1" Then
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
                                    result = KBIOMAXctl15.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)
                                End If

                                If My.Settings.act_antipassback = "1" Then

                                    Select Case puerta2
                                        Case "1"
                                            eS4 = es1.Text
                                        Case "2"
                                            eS4 = es2.Text
                                        Case "3"
                                            eS4 = Me.es3.Text
                                        Case "4"
                                            eS4 = Me.es4.Text
                                        Case "5"
                                            eS4 = Me.es5.Text
                                        Case "6"
                                            eS4 = Me.es6.Text
                                        Case "7"
                                            eS4 = Me.es7.Text
                                        Case "8"
                                            eS4 = Me.es8.Text
                                        Case "9"
                                            eS4 = Me.es9.Text
                                        Case "10"
                                            eS4 = Me.es10.Text
                                        Case "11"
                                            eS4 = Me.es11.Text
                                        Case "12"
                                            eS4 = es12.Text
                                        Case "13"
                                            eS4 = Me.es13.Text
                                        Case "14"
                                            eS4 = Me.es14.Text
                                        Case "15"
                                            eS4 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS4

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "2" '' PUERTA 2

                            If estinip2.Text <> "1" Then
                                ventcontrol.Timer2.Enabled = True

                                ventcontrol.usu2.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img2)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img2.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
                                If ipp2.Text = "1" Then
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

                                    Select Case puerta2
                                        Case "1"
                                            eS3 = es1.Text
                                        Case "2"
                                            eS3 = es2.Text
                                        Case "3"
                                            eS3 = Me.es3.Text
                                        Case "4"
                                            eS3 = Me.es4.Text
                                        Case "5"
                                            eS3 = Me.es5.Text
                                        Case "6"
                                            eS3 = Me.es6.Text
                                        Case "7"
                                            eS3 = Me.es7.Text
                                        Case "8"
                                            eS3 = Me.es8.Text
                                        Case "9"
                                            eS3 = Me.es9.Text
                                        Case "10"
                                            eS3 = Me.es10.Text
                                        Case "11"
                                            eS3 = Me.es11.Text
                                        Case "12"
                                            eS3 = es12.Text
                                        Case "13"
                                            eS3 = Me.es13.Text
                                        Case "14"
                                            eS3 = Me.es14.Text
                                        Case "15"
                                            eS3 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS3

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select

                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "3" '' PUERTA 3

                            If estinip3.Text <> "1" Then
                                ventcontrol.Timer3.Enabled = True
                                ventcontrol.usu3.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img3)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img3.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS5 = es1.Text
                                        Case "2"
                                            eS5 = es2.Text
                                        Case "3"
                                            eS5 = Me.es3.Text
                                        Case "4"
                                            eS5 = Me.es4.Text
                                        Case "5"
                                            eS5 = Me.es5.Text
                                        Case "6"
                                            eS5 = Me.es6.Text
                                        Case "7"
                                            eS5 = Me.es7.Text
                                        Case "8"
                                            eS5 = Me.es8.Text
                                        Case "9"
                                            eS5 = Me.es9.Text
                                        Case "10"
                                            eS5 = Me.es10.Text
                                        Case "11"
                                            eS5 = Me.es11.Text
                                        Case "12"
                                            eS5 = es12.Text
                                        Case "13"
                                            eS5 = Me.es13.Text
                                        Case "14"
                                            eS5 = Me.es14.Text
                                        Case "15"
                                            eS5 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS5

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "4" '' PUERTA 4

                            If estinip4.Text <> "1" Then
                                ventcontrol.Timer4.Enabled = True
                                ventcontrol.usu4.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img4)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img4.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS6 = es1.Text
                                        Case "2"
                                            eS6 = es2.Text
                                        Case "3"
                                            eS6 = Me.es3.Text
                                        Case "4"
                                            eS6 = Me.es4.Text
                                        Case "5"
                                            eS6 = Me.es5.Text
                                        Case "6"
                                            eS6 = Me.es6.Text
                                        Case "7"
                                            eS6 = Me.es7.Text
                                        Case "8"
                                            eS6 = Me.es8.Text
                                        Case "9"
                                            eS6 = Me.es9.Text
                                        Case "10"
                                            eS6 = Me.es10.Text
                                        Case "11"
                                            eS6 = Me.es11.Text
                                        Case "12"
                                            eS6 = es12.Text
                                        Case "13"
                                            eS6 = Me.es13.Text
                                        Case "14"
                                            eS6 = Me.es14.Text
                                        Case "15"
                                            eS6 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS6

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "5" '' PUERTA 5

                            If estinip5.Text <> "1" Then
                                ventcontrol.Timer5.Enabled = True
                                ventcontrol.usu5.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img5)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img5.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS7 = es1.Text
                                        Case "2"
                                            eS7 = es2.Text
                                        Case "3"
                                            eS7 = Me.es3.Text
                                        Case "4"
                                            eS7 = Me.es4.Text
                                        Case "5"
                                            eS7 = Me.es5.Text
                                        Case "6"
                                            eS7 = Me.es6.Text
                                        Case "7"
                                            eS7 = Me.es7.Text
                                        Case "8"
                                            eS7 = Me.es8.Text
                                        Case "9"
                                            eS7 = Me.es9.Text
                                        Case "10"
                                            eS7 = Me.es10.Text
                                        Case "11"
                                            eS7 = Me.es11.Text
                                        Case "12"
                                            eS7 = es12.Text
                                        Case "13"
                                            eS7 = Me.es13.Text
                                        Case "14"
                                            eS7 = Me.es14.Text
                                        Case "15"
                                            eS7 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS7

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "6" '' PUERTA 6

                            If estinip6.Text <> "1" Then
                                ventcontrol.Timer6.Enabled = True
                                ventcontrol.usu6.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img6)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img6.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS8 = es1.Text
                                        Case "2"
                                            eS8 = es2.Text
                                        Case "3"
                                            eS8 = Me.es3.Text
                                        Case "4"
                                            eS8 = Me.es4.Text
                                        Case "5"
                                            eS8 = Me.es5.Text
                                        Case "6"
                                            eS8 = Me.es6.Text
                                        Case "7"
                                            eS8 = Me.es7.Text
                                        Case "8"
                                            eS8 = Me.es8.Text
                                        Case "9"
                                            eS8 = Me.es9.Text
                                        Case "10"
                                            eS8 = Me.es10.Text
                                        Case "11"
                                            eS8 = Me.es11.Text
                                        Case "12"
                                            eS8 = es12.Text
                                        Case "13"
                                            eS8 = Me.es13.Text
                                        Case "14"
                                            eS8 = Me.es14.Text
                                        Case "15"
                                            eS8 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS8

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "7" '' PUERTA 7

                            If estinip7.Text <> "1" Then
                                ventcontrol.Timer7.Enabled = True
                                ventcontrol.usu7.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img7)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img7.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS9 = es1.Text
                                        Case "2"
                                            eS9 = es2.Text
                                        Case "3"
                                            eS9 = Me.es3.Text
                                        Case "4"
                                            eS9 = Me.es4.Text
                                        Case "5"
                                            eS9 = Me.es5.Text
                                        Case "6"
                                            eS9 = Me.es6.Text
                                        Case "7"
                                            eS9 = Me.es7.Text
                                        Case "8"
                                            eS9 = Me.es8.Text
                                        Case "9"
                                            eS9 = Me.es9.Text
                                        Case "10"
                                            eS9 = Me.es10.Text
                                        Case "11"
                                            eS9 = Me.es11.Text
                                        Case "12"
                                            eS9 = es12.Text
                                        Case "13"
                                            eS9 = Me.es13.Text
                                        Case "14"
                                            eS9 = Me.es14.Text
                                        Case "15"
                                            eS9 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS9

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "8" '' PUERTA 8

                            If estinip8.Text <> "1" Then
                                ventcontrol.Timer8.Enabled = True
                                ventcontrol.usu8.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img8)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img8.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS10 = es1.Text
                                        Case "2"
                                            eS10 = es2.Text
                                        Case "3"
                                            eS10 = Me.es3.Text
                                        Case "4"
                                            eS10 = Me.es4.Text
                                        Case "5"
                                            eS10 = Me.es5.Text
                                        Case "6"
                                            eS10 = Me.es6.Text
                                        Case "7"
                                            eS10 = Me.es7.Text
                                        Case "8"
                                            eS10 = Me.es8.Text
                                        Case "9"
                                            eS10 = Me.es9.Text
                                        Case "10"
                                            eS10 = Me.es10.Text
                                        Case "11"
                                            eS10 = Me.es11.Text
                                        Case "12"
                                            eS10 = es12.Text
                                        Case "13"
                                            eS10 = Me.es13.Text
                                        Case "14"
                                            eS10 = Me.es14.Text
                                        Case "15"
                                            eS10 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS10

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "9" '' PUERTA 9

                            If estinip9.Text <> "1" Then
                                ventcontrol.Timer9.Enabled = True
                                ventcontrol.usu9.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img9)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img9.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS11 = es1.Text
                                        Case "2"
                                            eS11 = es2.Text
                                        Case "3"
                                            eS11 = Me.es3.Text
                                        Case "4"
                                            eS11 = Me.es4.Text
                                        Case "5"
                                            eS11 = Me.es5.Text
                                        Case "6"
                                            eS11 = Me.es6.Text
                                        Case "7"
                                            eS11 = Me.es7.Text
                                        Case "8"
                                            eS11 = Me.es8.Text
                                        Case "9"
                                            eS11 = Me.es9.Text
                                        Case "10"
                                            eS11 = Me.es10.Text
                                        Case "11"
                                            eS11 = Me.es11.Text
                                        Case "12"
                                            eS11 = es12.Text
                                        Case "13"
                                            eS11 = Me.es13.Text
                                        Case "14"
                                            eS11 = Me.es14.Text
                                        Case "15"
                                            eS11 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS11

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "10" '' PUERTA 10

                            If estinip10.Text <> "1" Then
                                ventcontrol.Timer10.Enabled = True
                                ventcontrol.usu10.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img10)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img10.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS13 = es1.Text
                                        Case "2"
                                            eS13 = es2.Text
                                        Case "3"
                                            eS13 = Me.es3.Text
                                        Case "4"
                                            eS13 = Me.es4.Text
                                        Case "5"
                                            eS13 = Me.es5.Text
                                        Case "6"
                                            eS13 = Me.es6.Text
                                        Case "7"
                                            eS13 = Me.es7.Text
                                        Case "8"
                                            eS13 = Me.es8.Text
                                        Case "9"
                                            eS13 = Me.es9.Text
                                        Case "10"
                                            eS13 = Me.es10.Text
                                        Case "11"
                                            eS13 = Me.es11.Text
                                        Case "12"
                                            eS13 = es12.Text
                                        Case "13"
                                            eS13 = Me.es13.Text
                                        Case "14"
                                            eS13 = Me.es14.Text
                                        Case "15"
                                            eS13 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS13

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "11" '' PUERTA 11

                            If estinip11.Text <> "1" Then
                                ventcontrol.Timer11.Enabled = True
                                ventcontrol.usu11.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img11)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img11.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS14 = es1.Text
                                        Case "2"
                                            eS14 = es2.Text
                                        Case "3"
                                            eS14 = Me.es3.Text
                                        Case "4"
                                            eS14 = Me.es4.Text
                                        Case "5"
                                            eS14 = Me.es5.Text
                                        Case "6"
                                            eS14 = Me.es6.Text
                                        Case "7"
                                            eS14 = Me.es7.Text
                                        Case "8"
                                            eS14 = Me.es8.Text
                                        Case "9"
                                            eS14 = Me.es9.Text
                                        Case "10"
                                            eS14 = Me.es10.Text
                                        Case "11"
                                            eS14 = Me.es11.Text
                                        Case "12"
                                            eS14 = es12.Text
                                        Case "13"
                                            eS14 = Me.es13.Text
                                        Case "14"
                                            eS14 = Me.es14.Text
                                        Case "15"
                                            eS14 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS14

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "12" '' PUERTA 12

                            If estinip12.Text <> "1" Then
                                ventcontrol.Timer12.Enabled = True
                                ventcontrol.usu12.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img12)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img12.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS15 = es1.Text
                                        Case "2"
                                            eS15 = es2.Text
                                        Case "3"
                                            eS15 = Me.es3.Text
                                        Case "4"
                                            eS15 = Me.es4.Text
                                        Case "5"
                                            eS15 = Me.es5.Text
                                        Case "6"
                                            eS15 = Me.es6.Text
                                        Case "7"
                                            eS15 = Me.es7.Text
                                        Case "8"
                                            eS15 = Me.es8.Text
                                        Case "9"
                                            eS15 = Me.es9.Text
                                        Case "10"
                                            eS15 = Me.es10.Text
                                        Case "11"
                                            eS15 = Me.es11.Text
                                        Case "12"
                                            eS15 = es12.Text
                                        Case "13"
                                            eS15 = Me.es13.Text
                                        Case "14"
                                            eS15 = Me.es14.Text
                                        Case "15"
                                            eS15 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS15

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "13" '' PUERTA 13

                            If estinip13.Text <> "1" Then
                                ventcontrol.Timer13.Enabled = True
                                ventcontrol.usu13.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img13)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img13.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS16 = es1.Text
                                        Case "2"
                                            eS16 = es2.Text
                                        Case "3"
                                            eS16 = Me.es3.Text
                                        Case "4"
                                            eS16 = Me.es4.Text
                                        Case "5"
                                            eS16 = Me.es5.Text
                                        Case "6"
                                            eS16 = Me.es6.Text
                                        Case "7"
                                            eS16 = Me.es7.Text
                                        Case "8"
                                            eS16 = Me.es8.Text
                                        Case "9"
                                            eS16 = Me.es9.Text
                                        Case "10"
                                            eS16 = Me.es10.Text
                                        Case "11"
                                            eS16 = Me.es11.Text
                                        Case "12"
                                            eS16 = es12.Text
                                        Case "13"
                                            eS16 = Me.es13.Text
                                        Case "14"
                                            eS16 = Me.es14.Text
                                        Case "15"
                                            eS16 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS16

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "14" '' PUERTA 14

                            If estinip14.Text <> "1" Then
                                ventcontrol.Timer14.Enabled = True
                                ventcontrol.usu14.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img14)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img14.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS17 = es1.Text
                                        Case "2"
                                            eS17 = es2.Text
                                        Case "3"
                                            eS17 = Me.es3.Text
                                        Case "4"
                                            eS17 = Me.es4.Text
                                        Case "5"
                                            eS17 = Me.es5.Text
                                        Case "6"
                                            eS17 = Me.es6.Text
                                        Case "7"
                                            eS17 = Me.es7.Text
                                        Case "8"
                                            eS17 = Me.es8.Text
                                        Case "9"
                                            eS17 = Me.es9.Text
                                        Case "10"
                                            eS17 = Me.es10.Text
                                        Case "11"
                                            eS17 = Me.es11.Text
                                        Case "12"
                                            eS17 = es12.Text
                                        Case "13"
                                            eS17 = Me.es13.Text
                                        Case "14"
                                            eS17 = Me.es14.Text
                                        Case "15"
                                            eS17 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS17

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do
                        Case "15" '' PUERTA 15

                            If estinip15.Text <> "1" Then
                                ventcontrol.Timer15.Enabled = True
                                ventcontrol.usu15.Text = nom_usu_term2
                                Try
                                    If My.Settings.no_Foto = "1" Then
                                    Else
                                        Bytes_imagen(imagen_u_t_2, "imagen", ventcontrol.img15)
                                    End If
                                Catch ex As Exception
                                    ventcontrol.img15.Image = Nothing
                                End Try
                                TextCaption2 = "Apertura Concedida, " & nom_usu_term2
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

                                    Select Case puerta2
                                        Case "1"
                                            eS18 = es1.Text
                                        Case "2"
                                            eS18 = es2.Text
                                        Case "3"
                                            eS18 = Me.es3.Text
                                        Case "4"
                                            eS18 = Me.es4.Text
                                        Case "5"
                                            eS18 = Me.es5.Text
                                        Case "6"
                                            eS18 = Me.es6.Text
                                        Case "7"
                                            eS18 = Me.es7.Text
                                        Case "8"
                                            eS18 = Me.es8.Text
                                        Case "9"
                                            eS18 = Me.es9.Text
                                        Case "10"
                                            eS18 = Me.es10.Text
                                        Case "11"
                                            eS18 = Me.es11.Text
                                        Case "12"
                                            eS18 = es12.Text
                                        Case "13"
                                            eS18 = Me.es13.Text
                                        Case "14"
                                            eS18 = Me.es14.Text
                                        Case "15"
                                            eS18 = Me.es15.Text
                                        Case Else

                                    End Select
                                    Select Case eS18

                                        Case "S"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "F")
                                        Case "E"
                                            CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(id_usu_term2, "D")

                                    End Select
                                End If
                            Else
                                TextCaption2 = "Puerta Bloqueada,   " & nom_usu_term2
                            End If
                            Exit Do

                        Case Else
                            TextCaption2 = "Puerta Erronea,     " & nom_usu_term2
                            Exit Do
                    End Select
                Loop

                Dim ahora As Date = Now
                Dim fecha As String = Format(ahora.Date, "yyyy/MM/dd")
                Dim montexto As String = Mid(TextCaption2, 1, 20)

                If dbCon Is Nothing = False Then dbCon.Close()
                Try
                    dbCon.Open()
                    Dim comd As New MySqlCommand
                    comd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    comd.Parameters.AddWithValue("@codusuario", If(id_usu_term2, ""))
                    comd.Parameters.AddWithValue("@usuario", If(nom_usu_term2, ""))
                    comd.Parameters.AddWithValue("@fecha", fecha)
                    comd.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                    comd.Parameters.AddWithValue("@puerta", If(puerta2, ""))
                    comd.Parameters.AddWithValue("@resultado", If(montexto, ""))
                    comd.CommandType = CommandType.Text
                    comd.Connection = dbCon
                    comd.ExecuteNonQuery()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                End Try
                dbCon.Close()

                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta2 & " por " & nom_usu_term2 & " a las " & Now & ", resultado: " & TextCaption2
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta2 & " por " & nom_usu_term2 & " a las " & Now & ", resultado: " & TextCaption2
                If My.Settings.no_globos = "1" Then Else NotifyIcon1.ShowBalloonTip(10)
            Case "0,1,2,no"
                TextCaption2 = "ACCESO DENEGADO,    " & nom_usu_term2

                Dim ahora As Date = Now
                Dim fecha As String = Format(ahora.Date, "yyyy/MM/dd")
                Dim montexto As String = Mid(TextCaption2, 1, 20)

                If dbCon Is Nothing = False Then dbCon.Close()
                Try
                    dbCon.Open()
                    Dim comd As New MySqlCommand
                    comd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    comd.Parameters.AddWithValue("@codusuario", If(id_usu_term2, ""))
                    comd.Parameters.AddWithValue("@usuario", If(nom_usu_term2, ""))
                    comd.Parameters.AddWithValue("@fecha", fecha)
                    comd.Parameters.AddWithValue("@hora", ahora.TimeOfDay.ToString)
                    comd.Parameters.AddWithValue("@puerta", If(puerta2, ""))
                    comd.Parameters.AddWithValue("@resultado", If(montexto, ""))
                    comd.CommandType = CommandType.Text
                    comd.Connection = dbCon
                    comd.ExecuteNonQuery()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                End Try
                dbCon.Close()

                ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta2 & " por " & nom_usu_term2 & " a las " & Now & ", resultado: " & TextCaption2
                NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
                NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta2 & " por " & nom_usu_term2 & " a las " & Now & ", resultado: " & TextCaption2
                If My.Settings.no_globos = "1" Then Else NotifyIcon1.ShowBalloonTip(10)
        End Select

        tTOutFinMis = 10

        If nom_usu_term2 <> "" Then
            ult_Acceso.usu_e.Text = nom_usu_term2
            ult_Acceso.fecha_E.Text = Now
            usu_e.Text = nom_usu_term2
            ult_Acceso.t_e.Text = desc2.Text
            ult_Acceso.tipo_e.Text = If(puerta2 <> "0" And puerta2 <> 0, "Acceso", tipo2)
            Try
                If My.Settings.no_Foto = "1" Then
                Else
                    Bytes_imagen(imagen_u_t_2, "imagen", ult_Acceso.foto_e)
                End If
            Catch
                ult_Acceso.foto_e.Image = Nothing
            End Try
        Else
            ult_Acceso.usu_e.Text = cod_acc_term_2
            usu_e.Text = cod_acc_term_2
        End If

        If puerta2 <> "0" And puerta2 <> 0 Then
            If TextCaption2 <> "" Then
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta2 & " resultado: " & TextCaption2
            Else
                ult_Acceso.datos_e.Text = "Puerta Nº " & puerta2 & " resultado: ACCESO DENEGADO"
            End If
        Else
            ult_Acceso.datos_e.Text = TextCaption2
        End If
        reubicacion_De_Datos()

        usu_mostrar = nom_usu_term2
        If puerta2 <> "0" And puerta2 <> 0 Then
            tipo2 = "Acceso"
            If TextCaption2 <> "" Then
                datos_mostrar = "Puerta Nº " & puerta2 & " resultado: " & TextCaption2
            Else
                datos_mostrar = "Puerta Nº " & puerta2 & " resultado: ACCESO DENEGADO"
            End If
        Else
            datos_mostrar = TextCaption2
        End If
        fecha_mostrar = CStr(Now)
        term_mostrar = desc2.Text
        tipo_mostrar = tipo2
        imagen_mostrar = imagen_u_t_2

        If TextCaption2 <> "" Then result = KBIOMAXctl2.WriteDisplay2(TextCaption2, 35, 2)
        num_menu_term_2 = "0"

        If seg_fich2 <> "1" Then
            Timer3.Enabled = True
            num_menu_term_2 = "0"
            cod_acc_term_2 = ""
            If tt2.Text = "2" And tipo2 = "Acceso" Then
            Else
                id_usu_term2 = "----"
            End If
        Else
        End If
        tipo2 = "Fichaje"
        puerta2 = "0"
        insertar_notificacion("Terminal 2 - " & datos_mostrar & " - " & TextCaption2, "1")
    End Sub

    ''' <summary>
    ''' Identifica una huella en el terminal 1 (como UserIdentify2).
    ''' </summary>
    Public Function UserIdentify(ByVal sUserFIR As String) As String

        Dim resultado As String = ""
        Dim UserID As String
        Dim m_Data As NBioAPI.IndexSearch.FP_INFO
        If My.Settings.Sistema_Huellas_nuevo = "1" Then
            Dim object1 As New NBioAPI.IndexSearch.CALLBACK_INFO_0
            Dim ret As UInt32
            Dim count As UInt32
            Dim valor1 As String
            Dim m_FIR2 As NBioAPI.Type.HFIR

            m_NBioAPI.OpenDevice(255)
            ret = m_NBioAPI.Capture(m_FIR2)
            valor1 = ret.ToString
            If CInt(valor1) <> 0 Then
                m_NBioAPI.CloseDevice(255)

            End If
            m_NBioAPI.CloseDevice(255)

            m_IndexSearch.GetDataCount(count)
            Dim delegado As NBioAPI.IndexSearch.INDEXSEARCH_CALLBACK = New NBioAPI.IndexSearch.INDEXSEARCH_CALLBACK(AddressOf myCallback)
            object1.CallBackFunction = delegado
            If ret = 0 Then ret = m_IndexSearch.IdentifyData(m_FIR2, 5, m_Data, object1)
            valor1 = ret.ToString

            If CInt(valor1) <> 0 Then
                UserID = ""
            Else
                UserID = m_Data.ID.ToString
            End If
        Else
            UserID = NSDK.NDSK_IdentifyUser2(sUserFIR, 5)

        End If

        If UserID <> "" Then
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            UserID = Microsoft.VisualBasic.Right(UserID, 4)

            textcompro.Text = UserID
            id_usu_term1 = UserID
            resultado = UserID

            Dim dbReader As IDataReader = Nothing
            Dim dbCommand As MySqlCommand = New MySqlCommand

            dbCommand.Connection = dbCon
            dbCommand.CommandText = "SELECT * FROM usuarios where id = @id;"
            dbCommand.Parameters.AddWithValue("@id", UserID)

            dbCommand.CommandType = CommandType.Text

            Try
                dbReader = dbCommand.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Exit Function
            End Try

            nom_usu_term1 = ""
            textcompro2.Text = ""
            Do While dbReader.Read
                textcompro2.Text = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))

                nom_usu_term1 = CStr(dbReader("nombre")) & " " & CStr(dbReader("apellidos"))
            Loop
            dbReader = Nothing
            dbCon.Close()

            If My.Settings.sist_web_link <> "1" Then
            Else
                Dim webClient As New System.Net.WebClient()
                Dim id_w_t As String
                Dim requestHTML As String
                Select Case My.Settings.tipo_sist_web_link
                    Case "Syltek"
                        If Not id_w_t_web_link_array(1) = "" Then
                            id_w_t = id_w_t_web_link_array(1)
                        Else
                            id_w_t = "1"
                        End If

                        Try
                            Dim requestURL As New System.Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & UserID & "&idTerminal=" & id_w_t)
                            insertar_notificacion("Syltek - Consulta: " & requestURL.ToString, "0")
                            Dim httpProductsList As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(requestURL), System.Net.HttpWebRequest)

                            Using respuesta As System.Net.WebResponse = httpProductsList.GetResponse()
                                If respuesta.ContentLength <> 0 Then
                                    Dim streamToReadFrom As New System.IO.StreamReader(respuesta.GetResponseStream())
                                    requestHTML = streamToReadFrom.ReadToEnd
                                    streamToReadFrom.Close()
                                End If
                            End Using

                            insertar_notificacion("Syltek - " & requestHTML, "0")

                            requestHTML = Microsoft.VisualBasic.Mid(requestHTML, 1, 1)

                        Catch ex As System.Net.WebException
                            insertar_notificacion("Syltek - Error: " & ex.ToString, "0")
                        End Try

                End Select

                Dim tot As Byte
                If requestHTML = "1" Then

                    tot = KBIOMAXctl1.ActivateRelay(Val(rp1.Text) - 1, Val(segaper.Text) * 10)

                    Dim stringcliente As String
                    Dim stringuno As String
                    Dim stringdos As String
                    stringcliente = KimLib01.StringLen20(nom_usu_term1)
                    stringuno = "  ACCESO PERMITIDO  "
                    stringdos = KimLib01.StringLen20(stringuno)

                    tot = KBIOMAXctl1.ActivateDigitalOutput(03, 5)
                    tot = KBIOMAXctl1.WriteDisplay(stringcliente + stringdos)
                    insertar_notificacion("Syltek - Acceso Permitido", "0")
                Else

                    tot = KBIOMAXctl1.WriteDisplay2("   ACCESO DENEGADO  " & nom_usu_term1, 35, 2)
                    insertar_notificacion("Syltek - Acceso Denegado", "0")
                End If

                Exit Function
            End If
        Else
            textcompro.Text = "----"
            id_usu_term1 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term1 = "Desconocido"
        End If

        If id_usu_term1 <> "----" Then
            UserIdentify = resultado
        Else
            UserIdentify = "----"

        End If
        CodeSearch(id_usu_term1, nom_usu_term1)

    End Function

    ''' <summary>
    ''' Tarjeta leida en el terminal 3: mismo flujo que UserIdentifytarjeta7.
    ''' </summary>
    Function UserIdentifytarjeta3(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet3 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term3 = Reader("id")
            nom_usu_term3 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()

        If My.Settings.sist_web_link <> "1" Then
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    If id_w_t_web_link_array(3) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(3)
                    Else
                        id_tr_puerta = "3"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            If strResponseText = "1" Then
                rRet3 = KBIOMAXctl3.ActivateRelay(Val(rp3.Text) - 1, Val(segaper3.Text) * 10)
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term3))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                rRet3 = KBIOMAXctl3.ActivateDigitalOutput(3, 5)
                rRet3 = KBIOMAXctl3.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                rRet3 = KBIOMAXctl3.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term3), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        UserIdentifytarjeta3 = sEnrollName
        CodeSearch3(sEnrollName, nom_usu_term3)
        ShowWelcome3(nom_usu_term3)
    End Function

    ''' <summary>
    ''' Tarjeta leida en el terminal 4: mismo flujo que UserIdentifytarjeta7.
    ''' </summary>
    Function UserIdentifytarjeta4(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet4 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term4 = Reader("id")
            nom_usu_term4 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()

        If My.Settings.sist_web_link <> "1" Then
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    If id_w_t_web_link_array(4) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(4)
                    Else
                        id_tr_puerta = "4"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            If strResponseText = "1" Then
                rRet4 = KBIOMAXctl4.ActivateRelay(Val(rp4.Text) - 1, Val(segaper4.Text) * 10)
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term4))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                rRet4 = KBIOMAXctl4.ActivateDigitalOutput(3, 5)
                rRet4 = KBIOMAXctl4.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                rRet4 = KBIOMAXctl4.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term4), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        UserIdentifytarjeta4 = sEnrollName
        CodeSearch4(sEnrollName, nom_usu_term4)
        ShowWelcome4(nom_usu_term4)
    End Function

    ''' <summary>
    ''' Tarjeta leida en el terminal 5: mismo flujo que UserIdentifytarjeta7.
    ''' </summary>
    Function UserIdentifytarjeta5(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet5 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term5 = Reader("id")
            nom_usu_term5 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()

        If My.Settings.sist_web_link <> "1" Then
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    If id_w_t_web_link_array(5) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(5)
                    Else
                        id_tr_puerta = "5"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            If strResponseText = "1" Then
                rRet5 = KBIOMAXctl5.ActivateRelay(Val(rp5.Text) - 1, Val(segaper5.Text) * 10)
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term5))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                rRet5 = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                rRet5 = KBIOMAXctl5.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                rRet5 = KBIOMAXctl5.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term5), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        UserIdentifytarjeta5 = sEnrollName
        CodeSearch5(sEnrollName, nom_usu_term5)
        ShowWelcome5(nom_usu_term5)
    End Function

    ''' <summary>
    ''' Tarjeta leida en el terminal 9: mismo flujo que UserIdentifytarjeta7.
    ''' </summary>
    Function UserIdentifytarjeta9(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet9 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term9 = Reader("id")
            nom_usu_term9 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()

        If My.Settings.sist_web_link <> "1" Then
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    If id_w_t_web_link_array(9) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(9)
                    Else
                        id_tr_puerta = "9"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            If strResponseText = "1" Then
                rRet9 = KBIOMAXctl9.ActivateRelay(Val(rp9.Text) - 1, Val(segaper9.Text) * 10)
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term9))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                rRet9 = KBIOMAXctl9.ActivateDigitalOutput(3, 5)
                rRet9 = KBIOMAXctl9.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                rRet9 = KBIOMAXctl9.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term9), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        UserIdentifytarjeta9 = sEnrollName
        CodeSearch9(sEnrollName, nom_usu_term9)
        ShowWelcome9(nom_usu_term9)
    End Function

    ''' <summary>
    ''' Tarjeta leida en el terminal 12: mismo flujo que UserIdentifytarjeta7.
    ''' </summary>
    Function UserIdentifytarjeta12(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet12 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term12 = Reader("id")
            nom_usu_term12 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()

        If My.Settings.sist_web_link <> "1" Then
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    If id_w_t_web_link_array(12) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(12)
                    Else
                        id_tr_puerta = "12"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            If strResponseText = "1" Then
                rRet12 = KBIOMAXctl12.ActivateRelay(Val(rp12.Text) - 1, Val(segaper12.Text) * 10)
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term12))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                rRet12 = KBIOMAXctl12.ActivateDigitalOutput(3, 5)
                rRet12 = KBIOMAXctl12.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                rRet12 = KBIOMAXctl12.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term12), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        UserIdentifytarjeta12 = sEnrollName
        CodeSearch12(sEnrollName, nom_usu_term12)
        ShowWelcome12(nom_usu_term12)
    End Function

    ''' <summary>
    ''' Tarjeta leida en el terminal 13: mismo flujo que UserIdentifytarjeta7.
    ''' </summary>
    Function UserIdentifytarjeta13(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet13 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term13 = Reader("id")
            nom_usu_term13 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()

        If My.Settings.sist_web_link <> "1" Then
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    If id_w_t_web_link_array(13) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(13)
                    Else
                        id_tr_puerta = "13"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            If strResponseText = "1" Then
                rRet13 = KBIOMAXctl13.ActivateRelay(Val(rp13.Text) - 1, Val(segaper13.Text) * 10)
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term13))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                rRet13 = KBIOMAXctl13.ActivateDigitalOutput(3, 5)
                rRet13 = KBIOMAXctl13.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                rRet13 = KBIOMAXctl13.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term13), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        UserIdentifytarjeta13 = sEnrollName
        CodeSearch13(sEnrollName, nom_usu_term13)
        ShowWelcome13(nom_usu_term13)
    End Function

    ''' <summary>
    ''' Tarjeta leida en el terminal 14: mismo flujo que UserIdentifytarjeta7.
    ''' </summary>
    Function UserIdentifytarjeta14(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet14 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term14 = Reader("id")
            nom_usu_term14 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()

        If My.Settings.sist_web_link <> "1" Then
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    If id_w_t_web_link_array(14) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(14)
                    Else
                        id_tr_puerta = "14"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            If strResponseText = "1" Then
                rRet14 = KBIOMAXctl14.ActivateRelay(Val(rp14.Text) - 1, Val(segaper14.Text) * 10)
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term14))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                rRet14 = KBIOMAXctl14.ActivateDigitalOutput(3, 5)
                rRet14 = KBIOMAXctl14.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                rRet14 = KBIOMAXctl14.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term14), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        UserIdentifytarjeta14 = sEnrollName
        CodeSearch14(sEnrollName, nom_usu_term14)
        ShowWelcome14(nom_usu_term14)
    End Function

    ''' <summary>
    ''' Tarjeta leida en el terminal 15: mismo flujo que UserIdentifytarjeta7.
    ''' </summary>
    Function UserIdentifytarjeta15(ByVal sUserFIR As String) As String
        Dim sEnrollName As String
        Dim rRet15 As Byte
        Dim strResponseText As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        With command
            .CommandText = "SELECT * FROM usuarios where (Tarjeta = @tarjeta OR Tarjeta2 = @tarjeta);"
            .Parameters.AddWithValue("@tarjeta", sUserFIR)
        End With
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term15 = Reader("id")
            nom_usu_term15 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader = Nothing

        dbCon.Close()

        If My.Settings.sist_web_link <> "1" Then
        Else
            Dim myWebClient As New WebClient
            Select Case My.Settings.tipo_sist_web_link
                Case "Syltek"
                    Dim id_tr_puerta As String
                    If id_w_t_web_link_array(15) <> "" Then
                        id_tr_puerta = id_w_t_web_link_array(15)
                    Else
                        id_tr_puerta = "15"
                    End If
                    Try
                        Dim uriString As Uri = New Uri(My.Settings.ruta_web_link & "validateterminal?cardCode=" & sUserFIR & "&idTerminal=" & id_tr_puerta)
                        insertar_notificacion("Syltek - Consulta: " & uriString.ToString, "0")
                        Dim myWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
                        Dim myWebResponse As System.Net.WebResponse = myWebRequest.GetResponse()
                        If myWebResponse.ContentLength <> 0 Then
                            Dim sr As System.IO.StreamReader = _
                               New System.IO.StreamReader(myWebResponse.GetResponseStream)
                            strResponseText = sr.ReadToEnd()
                            sr.Close()
                        End If
                        myWebResponse.Close()
                        insertar_notificacion("Syltek - " & strResponseText, "0")
                        strResponseText = Mid(strResponseText, 1, 1)
                    Catch e As WebException
                        insertar_notificacion("Syltek - Error: " & e.ToString, "0")
                    End Try
            End Select

            If strResponseText = "1" Then
                rRet15 = KBIOMAXctl15.ActivateRelay(Val(rp15.Text) - 1, Val(segaper15.Text) * 10)
                Dim nom_st As String = KimLib01.StringLen20(If(sEnrollName = "", "", nom_usu_term15))
                Dim pres_ac As String = KimLib01.StringLen20("  ACCESO PERMITIDO  ")
                rRet15 = KBIOMAXctl15.ActivateDigitalOutput(3, 5)
                rRet15 = KBIOMAXctl15.WriteDisplay(nom_st & pres_ac)
                insertar_notificacion("Syltek - Acceso Permitido", "0")
            Else
                rRet15 = KBIOMAXctl15.WriteDisplay2("   ACCESO DENEGADO  " & If(sEnrollName = "", "", nom_usu_term15), 35, 2)
                insertar_notificacion("Syltek - Acceso Denegado", "0")
            End If
            Exit Function
        End If

        If sEnrollName = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            ntarjeta.Text = sUserFIR
            UPDATE_CONFIGURACION(sUserFIR, 26)
            Exit Function
        End If

        UserIdentifytarjeta15 = sEnrollName
        CodeSearch15(sEnrollName, nom_usu_term15)
        ShowWelcome15(nom_usu_term15)
    End Function

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 2, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password2(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term2 = ""
        pass_usu_term2 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term2 = dr("id")
            nom_usu_term2 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term2 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term2 = LTrim(pass_usu_term2)

        If nom_usu_term2 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl2.WriteDisplay(str22 & str23)
            num_menu_term_2 = "0"
            Timer3.Enabled = True
        Else
            If pass_usu_term2 = "Null" Or pass_usu_term2 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl2.WriteDisplay(str22 & str23)
                num_menu_term_2 = "0"
                Timer3.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 5, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password5(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term5 = ""
        pass_usu_term5 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term5 = dr("id")
            nom_usu_term5 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term5 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term5 = LTrim(pass_usu_term5)

        If nom_usu_term5 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl5.WriteDisplay(str22 & str23)
            num_menu_term_5 = "0"
            Timer6.Enabled = True
        Else
            If pass_usu_term5 = "Null" Or pass_usu_term5 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl5.WriteDisplay(str22 & str23)
                num_menu_term_5 = "0"
                Timer6.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 6, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password6(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term6 = ""
        pass_usu_term6 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term6 = dr("id")
            nom_usu_term6 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term6 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term6 = LTrim(pass_usu_term6)

        If nom_usu_term6 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl6.WriteDisplay(str22 & str23)
            num_menu_term_6 = "0"
            Timer12.Enabled = True
        Else
            If pass_usu_term6 = "Null" Or pass_usu_term6 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl6.WriteDisplay(str22 & str23)
                num_menu_term_6 = "0"
                Timer12.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 7, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password7(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term7 = ""
        pass_usu_term7 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term7 = dr("id")
            nom_usu_term7 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term7 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term7 = LTrim(pass_usu_term7)

        If nom_usu_term7 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl7.WriteDisplay(str22 & str23)
            num_menu_term_7 = "0"
            Timer13.Enabled = True
        Else
            If pass_usu_term7 = "Null" Or pass_usu_term7 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl7.WriteDisplay(str22 & str23)
                num_menu_term_7 = "0"
                Timer13.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 8, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password8(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term8 = ""
        pass_usu_term8 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term8 = dr("id")
            nom_usu_term8 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term8 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term8 = LTrim(pass_usu_term8)

        If nom_usu_term8 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl8.WriteDisplay(str22 & str23)
            num_menu_term_8 = "0"
            Timer14.Enabled = True
        Else
            If pass_usu_term8 = "Null" Or pass_usu_term8 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl8.WriteDisplay(str22 & str23)
                num_menu_term_8 = "0"
                Timer14.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 9, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password9(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term9 = ""
        pass_usu_term9 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term9 = dr("id")
            nom_usu_term9 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term9 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term9 = LTrim(pass_usu_term9)

        If nom_usu_term9 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl9.WriteDisplay(str22 & str23)
            num_menu_term_9 = "0"
            Timer15.Enabled = True
        Else
            If pass_usu_term9 = "Null" Or pass_usu_term9 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl9.WriteDisplay(str22 & str23)
                num_menu_term_9 = "0"
                Timer15.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 10, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password10(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term10 = ""
        pass_usu_term10 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term10 = dr("id")
            nom_usu_term10 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term10 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term10 = LTrim(pass_usu_term10)

        If nom_usu_term10 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl10.WriteDisplay(str22 & str23)
            num_menu_term_10 = "0"
            Timer16.Enabled = True
        Else
            If pass_usu_term10 = "Null" Or pass_usu_term10 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl10.WriteDisplay(str22 & str23)
                num_menu_term_10 = "0"
                Timer16.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 11, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password11(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term11 = ""
        pass_usu_term11 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term11 = dr("id")
            nom_usu_term11 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term11 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term11 = LTrim(pass_usu_term11)

        If nom_usu_term11 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl11.WriteDisplay(str22 & str23)
            num_menu_term_11 = "0"
            Timer17.Enabled = True
        Else
            If pass_usu_term11 = "Null" Or pass_usu_term11 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl11.WriteDisplay(str22 & str23)
                num_menu_term_11 = "0"
                Timer17.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 12, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password12(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term12 = ""
        pass_usu_term12 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term12 = dr("id")
            nom_usu_term12 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term12 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term12 = LTrim(pass_usu_term12)

        If nom_usu_term12 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl12.WriteDisplay(str22 & str23)
            num_menu_term_12 = "0"
            Timer18.Enabled = True
        Else
            If pass_usu_term12 = "Null" Or pass_usu_term12 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl12.WriteDisplay(str22 & str23)
                num_menu_term_12 = "0"
                Timer18.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 13, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password13(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term13 = ""
        pass_usu_term13 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term13 = dr("id")
            nom_usu_term13 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term13 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term13 = LTrim(pass_usu_term13)

        If nom_usu_term13 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl13.WriteDisplay(str22 & str23)
            num_menu_term_13 = "0"
            Timer19.Enabled = True
        Else
            If pass_usu_term13 = "Null" Or pass_usu_term13 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl13.WriteDisplay(str22 & str23)
                num_menu_term_13 = "0"
                Timer19.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 14, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password14(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term14 = ""
        pass_usu_term14 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term14 = dr("id")
            nom_usu_term14 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term14 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term14 = LTrim(pass_usu_term14)

        If nom_usu_term14 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl14.WriteDisplay(str22 & str23)
            num_menu_term_14 = "0"
            Timer20.Enabled = True
        Else
            If pass_usu_term14 = "Null" Or pass_usu_term14 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl14.WriteDisplay(str22 & str23)
                num_menu_term_14 = "0"
                Timer20.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Datos del usuario tecleado (ID) en el terminal 15, como en el terminal 3.
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password15(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term15 = ""
        pass_usu_term15 = "Null"

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term15 = dr("id")
            nom_usu_term15 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term15 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term15 = LTrim(pass_usu_term15)

        If nom_usu_term15 = "" Then
            Dim str2 As String = "No existe esa ID"
            Dim str22 As String = StringLen20(str2)
            str2 = "de Usuario"

            Dim str23 As String = StringLen20(str2)

            err_control = KBIOMAXctl15.WriteDisplay(str22 & str23)
            num_menu_term_15 = "0"
            Timer21.Enabled = True
        Else
            If pass_usu_term15 = "Null" Or pass_usu_term15 = "" Then
                Dim str2 As String = "El Usuario NO tiene"
                Dim str22 As String = StringLen20(str2)
                str2 = "acceso por Password"
                Dim str23 As String = StringLen20(str2)

                err_control = KBIOMAXctl15.WriteDisplay(str22 & str23)
                num_menu_term_15 = "0"
                Timer21.Enabled = True

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 1: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch y ShowWelcome).
    ''' </summary>
    Sub UserIdentify_DNI(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term1 = Reader("id")
            nom_usu_term1 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser()
            Exit Sub
        End If
        CodeSearch(sEnrollName, nom_usu_term1)
        ShowWelcome(nom_usu_term1)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 2: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch2 y ShowWelcome2).
    ''' </summary>
    Sub UserIdentify_DNI2(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term2 = Reader("id")
            nom_usu_term2 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser2()
            Exit Sub
        End If
        CodeSearch2(sEnrollName, nom_usu_term2)
        ShowWelcome2(nom_usu_term2)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 3: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch3 y ShowWelcome3).
    ''' </summary>
    Sub UserIdentify_DNI3(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term3 = Reader("id")
            nom_usu_term3 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser3()
            Exit Sub
        End If
        CodeSearch3(sEnrollName, nom_usu_term3)
        ShowWelcome3(nom_usu_term3)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 4: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch4 y ShowWelcome4).
    ''' </summary>
    Sub UserIdentify_DNI4(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term4 = Reader("id")
            nom_usu_term4 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser4()
            Exit Sub
        End If
        CodeSearch4(sEnrollName, nom_usu_term4)
        ShowWelcome4(nom_usu_term4)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 5: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch5 y ShowWelcome5).
    ''' </summary>
    Sub UserIdentify_DNI5(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term5 = Reader("id")
            nom_usu_term5 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser5()
            Exit Sub
        End If
        CodeSearch5(sEnrollName, nom_usu_term5)
        ShowWelcome5(nom_usu_term5)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 6: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch6 y ShowWelcome6).
    ''' </summary>
    Sub UserIdentify_DNI6(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term6 = Reader("id")
            nom_usu_term6 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser6()
            Exit Sub
        End If
        CodeSearch6(sEnrollName, nom_usu_term6)
        ShowWelcome6(nom_usu_term6)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 7: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch7 y ShowWelcome7).
    ''' </summary>
    Sub UserIdentify_DNI7(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term7 = Reader("id")
            nom_usu_term7 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser7()
            Exit Sub
        End If
        CodeSearch7(sEnrollName, nom_usu_term7)
        ShowWelcome7(nom_usu_term7)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 8: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch8 y ShowWelcome8).
    ''' </summary>
    Sub UserIdentify_DNI8(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term8 = Reader("id")
            nom_usu_term8 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser8()
            Exit Sub
        End If
        CodeSearch8(sEnrollName, nom_usu_term8)
        ShowWelcome8(nom_usu_term8)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 9: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch9 y ShowWelcome9).
    ''' </summary>
    Sub UserIdentify_DNI9(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term9 = Reader("id")
            nom_usu_term9 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser9()
            Exit Sub
        End If
        CodeSearch9(sEnrollName, nom_usu_term9)
        ShowWelcome9(nom_usu_term9)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 10: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch10 y ShowWelcome10).
    ''' </summary>
    Sub UserIdentify_DNI10(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term10 = Reader("id")
            nom_usu_term10 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser10()
            Exit Sub
        End If
        CodeSearch10(sEnrollName, nom_usu_term10)
        ShowWelcome10(nom_usu_term10)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 11: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch11 y ShowWelcome11).
    ''' </summary>
    Sub UserIdentify_DNI11(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term11 = Reader("id")
            nom_usu_term11 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser11()
            Exit Sub
        End If
        CodeSearch11(sEnrollName, nom_usu_term11)
        ShowWelcome11(nom_usu_term11)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 12: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch12 y ShowWelcome12).
    ''' </summary>
    Sub UserIdentify_DNI12(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term12 = Reader("id")
            nom_usu_term12 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser12()
            Exit Sub
        End If
        CodeSearch12(sEnrollName, nom_usu_term12)
        ShowWelcome12(nom_usu_term12)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 13: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch13 y ShowWelcome13).
    ''' </summary>
    Sub UserIdentify_DNI13(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term13 = Reader("id")
            nom_usu_term13 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser13()
            Exit Sub
        End If
        CodeSearch13(sEnrollName, nom_usu_term13)
        ShowWelcome13(nom_usu_term13)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 14: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch14 y ShowWelcome14).
    ''' </summary>
    Sub UserIdentify_DNI14(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term14 = Reader("id")
            nom_usu_term14 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser14()
            Exit Sub
        End If
        CodeSearch14(sEnrollName, nom_usu_term14)
        ShowWelcome14(nom_usu_term14)
    End Sub

    ''' <summary>
    ''' DNI tecleado en el terminal 15: busca el usuario por su DNI y sigue como una tarjeta (CodeSearch15 y ShowWelcome15).
    ''' </summary>
    Sub UserIdentify_DNI15(ByVal dni As String)
        Dim sEnrollName As String = ""

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios where dni = @dni;"
        command.Parameters.AddWithValue("@dni", If(dni, ""))
        command.CommandType = CommandType.Text
        Dim Reader As IDataReader
        Try
            Reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While (Reader.Read())
            sEnrollName = Reader.Item("id")
            id_usu_term15 = Reader("id")
            nom_usu_term15 = Reader("Nombre") & " " & Reader("apellidos")
            textcompro.Text = Reader.Item("id")
            textcompro2.Text = Reader.Item("Nombre") & " " & Reader.Item("apellidos")
        End While
        Reader.Close()
        dbCon.Close()

        If sEnrollName = "" Then
            ShowNoUser15()
            Exit Sub
        End If
        CodeSearch15(sEnrollName, nom_usu_term15)
        ShowWelcome15(nom_usu_term15)
    End Sub

End Class
