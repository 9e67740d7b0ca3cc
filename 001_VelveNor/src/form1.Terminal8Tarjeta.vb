' Handles card frames raised by the KBIOMAXctl8 control's OnTrack event for terminal 8 and turns
' each one into a call to UserIdentifytarjeta8. When reader control is on, the first character of
' the frame picks a door slot, and the slot number is stored in the form-level field puerta8. The
' rest of the frame is then cleaned up: an optional decimal-to-hex conversion, removal of the
' marker, and a trim of 11-character numbers to 10. The tt8 mode decides whether puerta8 defaults
' to "8" and whether identification runs once or twice. num_menu_term_8 and acc_8_ok are set
' before the call and acc_8_ok is checked after it, so the order of these steps matters.
Imports Microsoft.Win32
Imports MySql.Data.MySqlClient
Imports System.IO.Ports

Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region "Kantech Terminal 8"

    ''' <summary>
    ''' Track is the raw frame: an optional marker character ("$", "&amp;", "*" or "#") followed by
    ''' the card digits, for example "$123456". The method returns nothing. Its effects are the log
    ''' entries, the updates to puerta8, num_menu_term_8, acc_8_ok and timeout_t8, and the one or
    ''' two calls to UserIdentifytarjeta8. Track is a ByVal copy, so rewriting it below changes only
    ''' the local value and not the caller's string.
    ''' </summary>
    Private Sub KBIOMAXctl8_OnTrack(ByVal Track As String) Handles KBIOMAXctl8.OnTrack

        ' Every incoming frame sets the terminal 8 timeout counter back to zero, before any
        ' parsing, so even a frame that later fails conversion still counts as activity.
        timeout_t8 = 0

        ' The frame is logged before the hex conversion can rewrite Track, so the log shows the
        ' frame exactly as the control delivered it.
        insertar_notificacion("Terminal 8 Recibio trama OnTrack: " & Track, "1")
        ' puerta_encontrada starts as False on every call and becomes True only when one of the
        ' slot checks below matches. That flag alone decides whether modes "1" and "2" replace
        ' puerta8 with the default.
        Dim puerta_encontrada As Boolean
        Dim cod_lector As String
        ' numero_tarjeta is always assigned further down, from one of the two marker branches,
        ' before it is trimmed or passed on.
        Dim numero_tarjeta As String
        ' largo is used for two different lengths: first the whole Track after conversion, then
        ' the card number after the marker is removed. The 11-character trims below rely on the
        ' second value.
        Dim largo As Integer

        'Ingresamos las lectoras entrantes si esta activo el parametro de control por lectora.

        If control_lectores = True Then
            insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")
            ' Mid(Track, 1, 1) gives the first character, or an empty string when Track is empty.
            ' In that case no Case below matches, and puerta8 stays as it was.
            cod_lector = Mid(Track, 1, 1)
            insertar_notificacion("Terminal 8 Recibio trama OnTrack Lector : " & cod_lector, "0")
            If cod_lector = "$" Or cod_lector = "&" Or cod_lector = "*" Or cod_lector = "#" Then

            Else

            End If

            ' Marker to reader code: "$" is 1, "&" is 2, "*" is 3, "#" is 4. Slots 1 to 15 are
            ' scanned in order. A slot whose ipp is "8" and whose l value equals the reader code
            ' wins first. Only if none of the 15 does, the first slot with ipp "8" and l "0" is
            ' used. Any other first character leaves puerta8 and puerta_encontrada unchanged.
            Select Case cod_lector
                ' Reader code 1. Example: slot 3 has ipp "8" and l "0", and slot 7 has ipp "8" and
                ' l "1". Slot 7 wins, so puerta8 becomes "7", because the whole l = "1" pass runs
                ' before any l = "0" slot is considered. The ipp check is a plain string compare
                ' with "8", so text such as "08" or " 8" does not match.
                Case "$"
                    If ipp1.Text = "8" And l1 = "1" Then
                        ' puerta8 holds the slot index as text ("1" to "15"), not the terminal
                        ' number. The slot whose ipp text says "8" is what ties it to this
                        ' terminal.
                        puerta8 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "8" And l2 = "1" Then
                        puerta8 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "8" And l3 = "1" Then
                        puerta8 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "8" And l4 = "1" Then
                        puerta8 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "8" And l5 = "1" Then
                        puerta8 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "8" And l6 = "1" Then
                        puerta8 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "8" And l7 = "1" Then
                        puerta8 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "8" And l8 = "1" Then
                        puerta8 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "8" And l9 = "1" Then
                        puerta8 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "8" And l10 = "1" Then
                        puerta8 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "8" And l11 = "1" Then
                        puerta8 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "8" And l12 = "1" Then
                        puerta8 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "8" And l13 = "1" Then
                        puerta8 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "8" And l14 = "1" Then
                        puerta8 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "8" And l15 = "1" Then
                        puerta8 = "15"
                        puerta_encontrada = True


                    ElseIf ipp1.Text = "8" And l1 = "0" Then
                        ' This point is reached only after all 15 slots failed the l = "1" test.
                        ' From here the lowest-numbered slot with ipp "8" and l "0" is taken, so
                        ' an l "0" slot catches frames from any reader on this terminal that has
                        ' no slot of its own.
                        puerta8 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "8" And l2 = "0" Then
                        puerta8 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "8" And l3 = "0" Then
                        puerta8 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "8" And l4 = "0" Then
                        puerta8 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "8" And l5 = "0" Then
                        puerta8 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "8" And l6 = "0" Then
                        puerta8 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "8" And l7 = "0" Then
                        puerta8 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "8" And l8 = "0" Then
                        puerta8 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "8" And l9 = "0" Then
                        puerta8 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "8" And l10 = "0" Then
                        puerta8 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "8" And l11 = "0" Then
                        puerta8 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "8" And l12 = "0" Then
                        puerta8 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "8" And l13 = "0" Then
                        puerta8 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "8" And l14 = "0" Then
                        puerta8 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "8" And l15 = "0" Then
                        puerta8 = "15"
                        puerta_encontrada = True
                    End If

                ' Reader code 2. The search is the same as for "$" but tests l = "2" first.
                ' Example: if only slot 12 has ipp "8" and l "2", and slot 2 has ipp "8" and l
                ' "0", the result is "12", not "2".
                Case "&"

                    If ipp1.Text = "8" And l1 = "2" Then
                        puerta8 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "8" And l2 = "2" Then
                        puerta8 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "8" And l3 = "2" Then
                        puerta8 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "8" And l4 = "2" Then
                        puerta8 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "8" And l5 = "2" Then
                        puerta8 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "8" And l6 = "2" Then
                        puerta8 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "8" And l7 = "2" Then
                        puerta8 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "8" And l8 = "2" Then
                        puerta8 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "8" And l9 = "2" Then
                        puerta8 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "8" And l10 = "2" Then
                        puerta8 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "8" And l11 = "2" Then
                        puerta8 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "8" And l12 = "2" Then
                        puerta8 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "8" And l13 = "2" Then
                        puerta8 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "8" And l14 = "2" Then
                        puerta8 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "8" And l15 = "2" Then
                        puerta8 = "15"
                        puerta_encontrada = True

                    ElseIf ipp1.Text = "8" And l1 = "0" Then
                        ' Fallback for "&": used only when no slot with ipp "8" has l "2". It
                        ' takes the lowest slot with ipp "8" and l "0".
                        puerta8 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "8" And l2 = "0" Then
                        puerta8 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "8" And l3 = "0" Then
                        puerta8 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "8" And l4 = "0" Then
                        puerta8 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "8" And l5 = "0" Then
                        puerta8 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "8" And l6 = "0" Then
                        puerta8 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "8" And l7 = "0" Then
                        puerta8 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "8" And l8 = "0" Then
                        puerta8 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "8" And l9 = "0" Then
                        puerta8 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "8" And l10 = "0" Then
                        puerta8 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "8" And l11 = "0" Then
                        puerta8 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "8" And l12 = "0" Then
                        puerta8 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "8" And l13 = "0" Then
                        puerta8 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "8" And l14 = "0" Then
                        puerta8 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "8" And l15 = "0" Then
                        puerta8 = "15"
                        puerta_encontrada = True
                    End If


                ' Reader code 3. The first pass tests l = "3" over slots 1 to 15. If two slots
                ' both have ipp "8" and l "3", the lower number is kept, because the ElseIf chain
                ' stops at the first match.
                Case "*"

                    If ipp1.Text = "8" And l1 = "3" Then
                        puerta8 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "8" And l2 = "3" Then
                        puerta8 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "8" And l3 = "3" Then
                        puerta8 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "8" And l4 = "3" Then
                        puerta8 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "8" And l5 = "3" Then
                        puerta8 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "8" And l6 = "3" Then
                        puerta8 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "8" And l7 = "3" Then
                        puerta8 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "8" And l8 = "3" Then
                        puerta8 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "8" And l9 = "3" Then
                        puerta8 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "8" And l10 = "3" Then
                        puerta8 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "8" And l11 = "3" Then
                        puerta8 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "8" And l12 = "3" Then
                        puerta8 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "8" And l13 = "3" Then
                        puerta8 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "8" And l14 = "3" Then
                        puerta8 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "8" And l15 = "3" Then
                        puerta8 = "15"
                        puerta_encontrada = True

                    ElseIf ipp1.Text = "8" And l1 = "0" Then
                        ' Fallback for "*": used only when no slot with ipp "8" has l "3". It
                        ' takes the lowest slot with ipp "8" and l "0".
                        puerta8 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "8" And l2 = "0" Then
                        puerta8 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "8" And l3 = "0" Then
                        puerta8 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "8" And l4 = "0" Then
                        puerta8 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "8" And l5 = "0" Then
                        puerta8 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "8" And l6 = "0" Then
                        puerta8 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "8" And l7 = "0" Then
                        puerta8 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "8" And l8 = "0" Then
                        puerta8 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "8" And l9 = "0" Then
                        puerta8 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "8" And l10 = "0" Then
                        puerta8 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "8" And l11 = "0" Then
                        puerta8 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "8" And l12 = "0" Then
                        puerta8 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "8" And l13 = "0" Then
                        puerta8 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "8" And l14 = "0" Then
                        puerta8 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "8" And l15 = "0" Then
                        puerta8 = "15"
                        puerta_encontrada = True
                    End If

                Case "#"

                    ' Reader code 4. The first pass tests l = "4" across the 15 slots, with the
                    ' same lowest-slot-wins rule as the other markers.
                    If ipp1.Text = "8" And l1 = "4" Then
                        puerta8 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "8" And l2 = "4" Then
                        puerta8 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "8" And l3 = "4" Then
                        puerta8 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "8" And l4 = "4" Then
                        puerta8 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "8" And l5 = "4" Then
                        puerta8 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "8" And l6 = "4" Then
                        puerta8 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "8" And l7 = "4" Then
                        puerta8 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "8" And l8 = "4" Then
                        puerta8 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "8" And l9 = "4" Then
                        puerta8 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "8" And l10 = "4" Then
                        puerta8 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "8" And l11 = "4" Then
                        puerta8 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "8" And l12 = "4" Then
                        puerta8 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "8" And l13 = "4" Then
                        puerta8 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "8" And l14 = "4" Then
                        puerta8 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "8" And l15 = "4" Then
                        puerta8 = "15"
                        puerta_encontrada = True


                    ElseIf ipp1.Text = "8" And l1 = "0" Then
                        ' Fallback for "#": used only when no slot with ipp "8" has l "4". If no
                        ' slot has l "0" either, puerta_encontrada stays False and the tt8 mode
                        ' decides what happens next.
                        puerta8 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "8" And l2 = "0" Then
                        puerta8 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "8" And l3 = "0" Then
                        puerta8 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "8" And l4 = "0" Then
                        puerta8 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "8" And l5 = "0" Then
                        puerta8 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "8" And l6 = "0" Then
                        puerta8 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "8" And l7 = "0" Then
                        puerta8 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "8" And l8 = "0" Then
                        puerta8 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "8" And l9 = "0" Then
                        puerta8 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "8" And l10 = "0" Then
                        puerta8 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "8" And l11 = "0" Then
                        puerta8 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "8" And l12 = "0" Then
                        puerta8 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "8" And l13 = "0" Then
                        puerta8 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "8" And l14 = "0" Then
                        puerta8 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "8" And l15 = "0" Then
                        puerta8 = "15"
                        puerta_encontrada = True
                    End If

            End Select

        Else
            ' With reader control off, puerta8 is not touched here and puerta_encontrada stays False. Modes
            ' "1" and "2" then fall back to door "8".
            insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
        End If

        'Validamos si es un track con formato de 3 bytes o formato de letra "0" number

        If conv_hex_4.Text = "1" Then
            ' Any exception from the conversion is swallowed here, so a bad frame is not rejected.
            ' It continues down the normal path with its original text.
            Try
                ' A number that is already 10 characters after the marker (the whole frame
                ' when it has none) is left as it is.
                Dim pref_conv As String = ""
                ' This marker list must stay the same as the one at the marker-removal step below.
                ' Otherwise a prefix kept here would not be removed there, or the reverse.
                If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                    pref_conv = Mid(Track, 1, 1)
                End If
                ' The length is measured on the part after the marker. Example: "$1234567890" has
                ' 10 characters after "$", so it is not converted. "$123456" has 6, so it is
                ' converted.
                If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                Else
                    ' The marker is kept, and the rest is read as a decimal number and written in
                    ' hex behind a "0". Example: "$123456" becomes "$01E240". If the rest is empty
                    ' or not numeric, the conversion throws and Track stays unchanged.
                    Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))
                End If
            Catch ex As Exception

            End Try
        Else

        End If
        ' Once conversion has run (or been skipped), largo is the full length of Track, marker
        ' included.
        largo = Len(Track)

        If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
            ' Drops the marker and keeps everything after it. Example: "$01E240" has largo 7, so
            ' Mid(Track, 2, 6) gives "01E240". A frame that is only the marker gives an empty card
            ' number.
            numero_tarjeta = Mid(Track, 2, largo - 1)
        Else
            ' With no marker, the whole frame is taken as the card number.
            numero_tarjeta = Track
        End If
        ' largo now holds the length of the card number without the marker. Both 11-character
        ' trims below use it as their count.
        largo = Len(numero_tarjeta)

        ' Setting mod_Es picks how an 11-character number is cut to 10. When it is empty, the
        ' first character is dropped: "12345678901" becomes "2345678901". When it is "1", the last
        ' character is dropped and the result is "1234567890". Any other value, or any other
        ' length, leaves the number unchanged.
        If My.Settings.mod_Es = "" Then
            If Len(numero_tarjeta) = 11 Then
                numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
            End If
        ElseIf My.Settings.mod_Es = "1" Then
            If Len(numero_tarjeta) = 11 Then
                numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)
            End If
        End If


        ' Mode "1": the menu string is fixed to "0,1,2", door "8" is used when no slot matched,
        ' and identification runs once.
        If tt8.Text = "1" Then
            num_menu_term_8 = "0,1,2"
            If puerta_encontrada = False Then
                puerta8 = "8"
            End If
            ' puerta8 and num_menu_term_8 are both set before this call.
            UserIdentifytarjeta8(numero_tarjeta)
        ElseIf tt8.Text = "2" Then
            ' Mode "2" runs identification a first time with the menu string "0,1,2".
            num_menu_term_8 = "0,1,2"
            ' acc_8_ok is cleared before the first call. So only a True set during that call can
            ' trigger the second pass, and a value left over from an earlier frame cannot.
            acc_8_ok = False
            If puerta_encontrada = False Then
                puerta8 = "8"
            End If
            UserIdentifytarjeta8(numero_tarjeta)
            If acc_8_ok = True Then
                ' num_menu_term_8 was "0,1,2" just before the first call, so it can equal "0" here
                ' only if that call changed it. In that case the second call gets "0,2,1". Any
                ' other value is passed on unchanged.
                If num_menu_term_8 = "0" Then
                    num_menu_term_8 = "0,2,1"
                Else
                End If
                ' The second pass uses the same card number and the same puerta8 as the first.
                ' Only num_menu_term_8 may differ.
                UserIdentifytarjeta8(numero_tarjeta)
            End If
        Else
            ' Any tt8 value other than "1" or "2" ends up here. puerta8 is not given the "8"
            ' default in this branch, so when no slot matched, it keeps whatever it held before
            ' this frame. num_menu_term_8 is also carried over, and only an exact "0" is changed
            ' to "0,2,1".
            If num_menu_term_8 = "0" Then
                num_menu_term_8 = "0,2,1"
            Else

            End If
            ' In this branch identification runs once, with the carried-over door and menu values.
            UserIdentifytarjeta8(numero_tarjeta)
        End If

    End Sub

#End Region

End Class
