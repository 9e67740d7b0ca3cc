' Handles a card frame from the terminal 15 reader: it works out which door slot the frame belongs
' to, normalises the card number, and passes it to UserIdentifytarjeta15 one or more times. The
' frame's first character picks a reader code: "$", "&", "*" and "#" stand for 1 to 4. That code
' is checked against the fifteen slot pairs on the form (ippN text and lN) to set the shared
' puerta15. The number then goes through an optional hex conversion, loses its prefix, and is cut
' from 11 characters according to My.Settings.mod_Es. The mode in tt15 sets how many
' identification passes run and what num_menu_term_15 holds before each, and in mode "2" the
' second pass depends on acc_15_ok after the first.
Imports NITGEN.SDK.NBioBSP
Imports System.IO.Ports
Imports System.DirectoryServices
Imports KNet.Ksock
Imports KNet.Kserver
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.Drawing.Imaging
Imports interop.DXVBLib
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for each OnTrack event of KBIOMAXctl15, with Track as the raw frame text. Each step
    ''' reads Track or numero_tarjeta as the step before left it, so slot lookup, hex conversion,
    ''' prefix removal and trimming must stay in this order.
    ''' </summary>
    Private Sub KBIOMAXctl15_OnTrack(ByVal Track As String) Handles KBIOMAXctl15.OnTrack
        ' Sets timeout_t15 back to zero as soon as any frame arrives, before any check on its
        ' content, so even a frame that is later rejected still counts.
        timeout_t15 = 0

        ' The raw frame is logged with level "1", while the diagnostic messages below use "0".
        insertar_notificacion("Terminal 15 Recibio trama OnTrack: " & Track, "1")

        ' puerta_encontrada starts False on every call and is set only when a slot mapping matches. The mode
        ' branches below rely on that to decide whether to default puerta15.
        Dim puerta_encontrada As Boolean
        Dim cod_lector As String
        Dim largo As Integer
        Dim numero_tarjeta As String

        ' When reader control is off, no slot lookup runs and puerta_encontrada stays False.
        If control_lectores = True Then
            ' Logged only on this path, so the log shows whether the slot lookup ran for a given
            ' frame.
            insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")
            ' The first character of the frame names the reader. On an empty frame Mid returns "",
            ' no Case matches, and puerta_encontrada stays False.
            cod_lector = Mid(Track, 1, 1)
            insertar_notificacion("Terminal 15 Recibio trama OnTrack Lector : " & cod_lector, "0")
            If cod_lector = "$" Or cod_lector = "&" Or cod_lector = "*" Or cod_lector = "#" Then


            Else

            End If
            ' Each reader code searches the slots in two passes. First it looks for a slot whose
            ' ipp box shows "15" and whose lN equals the reader's own code. Only if none matches
            ' does it look for a slot with that ipp value and lN "0". Within each pass the lowest
            ' slot number wins.
            Select Case cod_lector
                Case "$"

                    ' Reader code "1". Example: ipp3 and ipp7 both show "15", with l3 = "0" and l7
                    ' = "1". A "$" frame sets puerta15 to "7", because every "1" match is tried
                    ' before any "0" match.
                    If ipp1.Text = "15" And l1 = "1" Then
                        puerta15 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "15" And l2 = "1" Then
                        puerta15 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "15" And l3 = "1" Then
                        puerta15 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "15" And l4 = "1" Then
                        puerta15 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "15" And l5 = "1" Then
                        puerta15 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "15" And l6 = "1" Then
                        puerta15 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "15" And l7 = "1" Then
                        puerta15 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "15" And l8 = "1" Then
                        puerta15 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "15" And l9 = "1" Then
                        puerta15 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "15" And l10 = "1" Then
                        puerta15 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "15" And l11 = "1" Then
                        puerta15 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "15" And l12 = "1" Then
                        puerta15 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "15" And l13 = "1" Then
                        puerta15 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "15" And l14 = "1" Then
                        puerta15 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "15" And l15 = "1" Then
                        puerta15 = "15"
                        puerta_encontrada = True
                    ElseIf ipp1.Text = "15" And l1 = "0" Then
                        puerta15 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "15" And l2 = "0" Then
                        puerta15 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "15" And l3 = "0" Then
                        puerta15 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "15" And l4 = "0" Then
                        puerta15 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "15" And l5 = "0" Then
                        puerta15 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "15" And l6 = "0" Then
                        puerta15 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "15" And l7 = "0" Then
                        puerta15 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "15" And l8 = "0" Then
                        puerta15 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "15" And l9 = "0" Then
                        puerta15 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "15" And l10 = "0" Then
                        puerta15 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "15" And l11 = "0" Then
                        puerta15 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "15" And l12 = "0" Then
                        puerta15 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "15" And l13 = "0" Then
                        puerta15 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "15" And l14 = "0" Then
                        puerta15 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "15" And l15 = "0" Then
                        puerta15 = "15"
                        puerta_encontrada = True
                    Else

                    End If
                Case "&"

                    ' Reader code "2". The order is the same as for "$": exact matches on lN = "2"
                    ' come first, then slots marked "0".
                    If ipp1.Text = "15" And l1 = "2" Then
                        puerta15 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "15" And l2 = "2" Then
                        puerta15 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "15" And l3 = "2" Then
                        puerta15 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "15" And l4 = "2" Then
                        puerta15 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "15" And l5 = "2" Then
                        puerta15 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "15" And l6 = "2" Then
                        puerta15 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "15" And l7 = "2" Then
                        puerta15 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "15" And l8 = "2" Then
                        puerta15 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "15" And l9 = "2" Then
                        puerta15 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "15" And l10 = "2" Then
                        puerta15 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "15" And l11 = "2" Then
                        puerta15 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "15" And l12 = "2" Then
                        puerta15 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "15" And l13 = "2" Then
                        puerta15 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "15" And l14 = "2" Then
                        puerta15 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "15" And l15 = "2" Then
                        puerta15 = "15"
                        puerta_encontrada = True
                    ElseIf ipp1.Text = "15" And l1 = "0" Then
                        ' Slot 1 marked "0" is checked here. Slots 2 to 15 follow in the nested
                        ' block below, so the result matches the flat chains of the other cases.
                        puerta15 = "1"
                        puerta_encontrada = True
                    Else
                        ' Continues the "0" fallback for slots 2 to 15 in ascending order. If
                        ' nothing matches, puerta15 is left unchanged and puerta_encontrada stays
                        ' False.
                        If ipp2.Text = "15" And l2 = "0" Then
                            puerta15 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "15" And l3 = "0" Then
                            puerta15 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "15" And l4 = "0" Then
                            puerta15 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "15" And l5 = "0" Then
                            puerta15 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "15" And l6 = "0" Then
                            puerta15 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "15" And l7 = "0" Then
                            puerta15 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "15" And l8 = "0" Then
                            puerta15 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "15" And l9 = "0" Then
                            puerta15 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "15" And l10 = "0" Then
                            puerta15 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "15" And l11 = "0" Then
                            puerta15 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "15" And l12 = "0" Then
                            puerta15 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "15" And l13 = "0" Then
                            puerta15 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "15" And l14 = "0" Then
                            puerta15 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "15" And l15 = "0" Then
                            puerta15 = "15"
                            puerta_encontrada = True
                        Else

                        End If
                    End If
                Case "*"
                    ' Reader code "3". Exact matches on lN = "3" are tried first, then the same
                    ' "0" fallback over slots 1 to 15.
                    If ipp1.Text = "15" And l1 = "3" Then
                        puerta15 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "15" And l2 = "3" Then
                        puerta15 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "15" And l3 = "3" Then
                        puerta15 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "15" And l4 = "3" Then
                        puerta15 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "15" And l5 = "3" Then
                        puerta15 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "15" And l6 = "3" Then
                        puerta15 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "15" And l7 = "3" Then
                        puerta15 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "15" And l8 = "3" Then
                        puerta15 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "15" And l9 = "3" Then
                        puerta15 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "15" And l10 = "3" Then
                        puerta15 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "15" And l11 = "3" Then
                        puerta15 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "15" And l12 = "3" Then
                        puerta15 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "15" And l13 = "3" Then
                        puerta15 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "15" And l14 = "3" Then
                        puerta15 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "15" And l15 = "3" Then
                        puerta15 = "15"
                        puerta_encontrada = True
                    ElseIf ipp1.Text = "15" And l1 = "0" Then
                        puerta15 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "15" And l2 = "0" Then
                        puerta15 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "15" And l3 = "0" Then
                        puerta15 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "15" And l4 = "0" Then
                        puerta15 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "15" And l5 = "0" Then
                        puerta15 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "15" And l6 = "0" Then
                        puerta15 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "15" And l7 = "0" Then
                        puerta15 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "15" And l8 = "0" Then
                        puerta15 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "15" And l9 = "0" Then
                        puerta15 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "15" And l10 = "0" Then
                        puerta15 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "15" And l11 = "0" Then
                        puerta15 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "15" And l12 = "0" Then
                        puerta15 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "15" And l13 = "0" Then
                        puerta15 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "15" And l14 = "0" Then
                        puerta15 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "15" And l15 = "0" Then
                        puerta15 = "15"
                        puerta_encontrada = True
                    Else

                    End If
                Case "#"
                    ' Reader code "4". Exact matches on lN = "4" are tried first, then slots
                    ' marked "0". If no slot matches, the previous value of puerta15 stays until
                    ' the mode handling below.
                    If ipp1.Text = "15" And l1 = "4" Then
                        puerta15 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "15" And l2 = "4" Then
                        puerta15 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "15" And l3 = "4" Then
                        puerta15 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "15" And l4 = "4" Then
                        puerta15 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "15" And l5 = "4" Then
                        puerta15 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "15" And l6 = "4" Then
                        puerta15 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "15" And l7 = "4" Then
                        puerta15 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "15" And l8 = "4" Then
                        puerta15 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "15" And l9 = "4" Then
                        puerta15 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "15" And l10 = "4" Then
                        puerta15 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "15" And l11 = "4" Then
                        puerta15 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "15" And l12 = "4" Then
                        puerta15 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "15" And l13 = "4" Then
                        puerta15 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "15" And l14 = "4" Then
                        puerta15 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "15" And l15 = "4" Then
                        puerta15 = "15"
                        puerta_encontrada = True
                    ElseIf ipp1.Text = "15" And l1 = "0" Then
                        puerta15 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "15" And l2 = "0" Then
                        puerta15 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "15" And l3 = "0" Then
                        puerta15 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "15" And l4 = "0" Then
                        puerta15 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "15" And l5 = "0" Then
                        puerta15 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "15" And l6 = "0" Then
                        puerta15 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "15" And l7 = "0" Then
                        puerta15 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "15" And l8 = "0" Then
                        puerta15 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "15" And l9 = "0" Then
                        puerta15 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "15" And l10 = "0" Then
                        puerta15 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "15" And l11 = "0" Then
                        puerta15 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "15" And l12 = "0" Then
                        puerta15 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "15" And l13 = "0" Then
                        puerta15 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "15" And l14 = "0" Then
                        puerta15 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "15" And l15 = "0" Then
                        puerta15 = "15"
                        puerta_encontrada = True
                    Else

                    End If
            End Select
        Else
            ' With reader control off, puerta15 is not looked up here. The mode branches below
            ' reset it to "15".
            insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
        End If



        ' With conv_hex_4 set to "1", a payload that is not already 10 characters is read as a
        ' decimal number and rewritten in hex after a "0", keeping the reader prefix. For
        ' example, "$12345" becomes "$03039". A payload that cannot be converted makes Hex throw,
        ' and the empty Catch leaves Track as received.
        If conv_hex_4.Text = "1" Then
            Try
                ' pref_conv holds the reader prefix only when the first character is one of the
                ' four codes. Otherwise it stays empty and the whole frame is treated as the
                ' number. For example, "12345" becomes "03039" with no prefix.
                Dim pref_conv As String = ""
                If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                    pref_conv = Mid(Track, 1, 1)
                End If
                ' Payload length is measured without the prefix. Example: "$0012345678" has a
                ' 10-character payload and is left alone, while "$12345" has 5 characters and is
                ' converted.
                If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then

                Else
                    ' Hex receives the payload string, which Visual Basic converts to a number
                    ' implicitly. Text that is not numeric throws here, so Track is only
                    ' reassigned when the conversion succeeds.
                    Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))
                End If
            Catch ex As Exception
            End Try
        Else

        End If
        ' largo is the length of the whole frame, including any prefix, and sets how much Mid
        ' keeps when the prefix is removed.
        largo = Len(Track)
        If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then

            ' Drops the one-character reader prefix and keeps everything after it. Example:
            ' "$0123456789" has largo 11 and gives "0123456789". A frame that is just "$" gives an
            ' empty number.
            numero_tarjeta = Mid(Track, 2, largo - 1)

        Else
            ' A frame without a recognised prefix, including an empty one, is used whole as the
            ' card number.
            numero_tarjeta = Track

        End If
        ' largo is recomputed for the number alone, because the trims below use it as the Mid
        ' length.
        largo = Len(numero_tarjeta)


        ' Only numbers of exactly 11 characters are trimmed, and any other length passes through
        ' unchanged. With mod_Es empty, the first character is dropped: "01234567890" becomes
        ' "1234567890".
        If My.Settings.mod_Es = "" Then
            If Len(numero_tarjeta) = 11 Then
                ' Mid from position 2 for largo - 1 characters keeps the last 10 characters of the
                ' 11.
                numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
            Else
            End If
        ElseIf My.Settings.mod_Es = "1" Then
            ' With mod_Es "1", the last character is dropped instead: "01234567890" becomes
            ' "0123456789". Any other mod_Es value skips trimming entirely.
            If Len(numero_tarjeta) = 11 Then
                numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)
            Else
            End If

        End If


        ' Mode "1" runs one identification. puerta_encontrada is False whenever no slot matched or reader
        ' control is off, so puerta15 then falls back to "15".
        If tt15.Text = "1" Then
            ' num_menu_term_15 is set to "0,1,2" before the call, so the single pass always starts
            ' from that value, whatever an earlier frame left.
            num_menu_term_15 = "0,1,2"
            If puerta_encontrada = False Then
                puerta15 = "15"
            End If

            ' The single identification pass for mode "1". Door and menu state come only from
            ' puerta15 and num_menu_term_15 as prepared above.
            UserIdentifytarjeta15(numero_tarjeta)
        ElseIf tt15.Text = "2" Then
            ' Mode "2" primes the same menu value for its first pass.
            num_menu_term_15 = "0,1,2"
            ' acc_15_ok is cleared before the first pass. Only a True value after that pass starts
            ' the second one, so a result from a previous frame cannot start it.
            acc_15_ok = False
            If puerta_encontrada = False Then
                puerta15 = "15"
            End If

            ' First pass for mode "2". Its outcome is read back through acc_15_ok and
            ' num_menu_term_15.
            UserIdentifytarjeta15(numero_tarjeta)
            If acc_15_ok = True Then
                ' num_menu_term_15 was "0,1,2" before the first pass, so this test is only true if
                ' that pass changed it to "0". It then becomes "0,2,1" for the second pass.
                If num_menu_term_15 = "0" Then
                    num_menu_term_15 = "0,2,1"
                End If


                ' Second pass for the same card number and the same puerta15, run only after a
                ' first pass that left acc_15_ok True.
                UserIdentifytarjeta15(numero_tarjeta)
            Else

            End If
        Else

            ' Any other tt15 value does not reset num_menu_term_15, so it keeps whatever earlier
            ' calls left, except that "0" becomes "0,2,1". puerta15 is also not defaulted on this
            ' path, so an unmatched frame uses the door from before.
            If num_menu_term_15 = "0" Then
                num_menu_term_15 = "0,2,1"
            End If


            ' Single pass for modes other than "1" and "2", using the carried-over menu value.
            UserIdentifytarjeta15(numero_tarjeta)
        End If
    End Sub
End Class
