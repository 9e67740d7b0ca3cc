' Handles card reads that terminal 6's KBIOMAXctl6 control reports through its OnTrack event. Each
' read bumps an on-screen counter and, in file mode, is written to a tag file and goes no further.
' Otherwise the read is logged and, when control_lectores is on, its first character picks a door
' into puerta6 from the ipp1..ipp15 text boxes and the l1..l15 values. The card number is then
' cleaned up and passed to UserIdentifytarjeta6 once or twice, depending on tt6. The form-level
' puerta6 and num_menu_term_6 are always set before each UserIdentifytarjeta6 call, and acc_6_ok
' is cleared before the first call in mode "2".
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing.PrintDocument
Imports System.Drawing.Printing
Imports VelveNor.ADODB
Imports KNet.Modules.Data
Imports KNet.Modules.Data.MySql
Imports System.Web
Imports NITGEN.SDK.NBioBSP
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Management

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Track is the raw reader string. Its first character may be one of the reader prefixes $,
    ''' &amp;, * or #, and the card number follows it.
    ''' </summary>
    Private Sub KBIOMAXctl6_OnTrack(ByVal Track As String) Handles KBIOMAXctl6.OnTrack
        ' act_T6 turns green while a read is handled. Every exit path in this handler sets it back
        ' to white, both the file-mode exit and each of the three identification branches at the
        ' end.
        act_T6.BackColor = Color.Green
        ' Adds one to the read counter held as text, so N_e_T6.Text must hold a number before this
        ' runs. For example, "4" becomes "5".
        N_e_T6.Text = Int(N_e_T6.Text) + 1
        ' Refresh repaints the form at once, so the green indicator and the new count appear
        ' before the slower logging and identification work below holds up the handler.
        Me.Refresh()
        ' In file mode the track is written with a "6_" prefix and the handler returns. For
        ' example, "$123" is written as "6_$123". No notification, door search, number cleanup or
        ' identification happens in this mode.
        If My.Settings.Modo_Archivo_RFID_normal = "1" Then
            Escribir_Archivo_tag_normal("6_" & Track)
            act_T6.BackColor = Color.White
            Exit Sub
        End If
        ' puerta_encontrada starts as False, the default for a Boolean, and turns True only when
        ' the door search below matches. Later it decides whether puerta6 falls back to "6".
        Dim puerta_encontrada As Boolean
        ' timeout_t6 is reset on every read that gets past file mode, before any of the lookup
        ' work.
        timeout_t6 = 0
        ' The raw track is logged as it arrived, before any hex conversion or prefix removal, with
        ' "1" as the second argument. The other notifications here pass "0".
        insertar_notificacion("Terminal 6 Recibio trama OnTrack: " & Track, "1")

        ' When control_lectores is off, the door search is skipped entirely and puerta_encontrada
        ' stays False.
        If control_lectores = True Then
            ' Inside this branch control_lectores is always True, so the logged value is always
            ' the same.
            insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")

            ' cod_lector is just the first character. An empty Track gives "", which matches no
            ' Case.
            Dim cod_lector As String = Mid(Track, 1, 1)

            insertar_notificacion("Terminal 6 Recibio trama OnTrack Lector : " & cod_lector, "0")

            ' Each prefix maps to one reader code: "$" to "1", "&" to "2", "*" to "3", "#" to "4".
            ' A door i from 1 to 15 is chosen when ippi holds "6" and li holds that code, and the
            ' lowest such door wins. Only if none matches does the search fall back to the lowest
            ' door whose ippi is "6" and li is "0". So an exact reader match on door 9 beats a "0"
            ' entry on door 2. Any other prefix, or no match at all, leaves puerta6 untouched and
            ' puerta_encontrada False.
            Select Case cod_lector

                Case "$"
                    ' The box text is compared with the exact string "6", so text such as " 6" or
                    ' "06" does not count as terminal 6.
                    If ipp1.Text = "6" And l1 = "1" Then
                        puerta6 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "6" And l2 = "1" Then
                        puerta6 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "6" And l3 = "1" Then
                        puerta6 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "6" And l4 = "1" Then
                        puerta6 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "6" And l5 = "1" Then
                        puerta6 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "6" And l6 = "1" Then
                        puerta6 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "6" And l7 = "1" Then
                        puerta6 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "6" And l8 = "1" Then
                        puerta6 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "6" And l9 = "1" Then
                        puerta6 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "6" And l10 = "1" Then
                        puerta6 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "6" And l11 = "1" Then
                        puerta6 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "6" And l12 = "1" Then
                        puerta6 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "6" And l13 = "1" Then
                        puerta6 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "6" And l14 = "1" Then
                        puerta6 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "6" And l15 = "1" Then
                        puerta6 = "15"
                        puerta_encontrada = True

                    ElseIf ipp1.Text = "6" And l1 = "0" Then
                        ' This branch is reached only when no door from 1 to 15 pairs "6" with
                        ' reader code "1". The fallback scan then starts again from door 1.
                        puerta6 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "6" And l2 = "0" Then
                        puerta6 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "6" And l3 = "0" Then
                        puerta6 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "6" And l4 = "0" Then
                        puerta6 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "6" And l5 = "0" Then
                        puerta6 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "6" And l6 = "0" Then
                        puerta6 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "6" And l7 = "0" Then
                        puerta6 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "6" And l8 = "0" Then
                        puerta6 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "6" And l9 = "0" Then
                        puerta6 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "6" And l10 = "0" Then
                        puerta6 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "6" And l11 = "0" Then
                        puerta6 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "6" And l12 = "0" Then
                        puerta6 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "6" And l13 = "0" Then
                        puerta6 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "6" And l14 = "0" Then
                        puerta6 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "6" And l15 = "0" Then
                        puerta6 = "15"
                        puerta_encontrada = True

                    Else

                    End If

                ' Same two-pass scan as the "$" case, but the first pass compares each li with
                ' "2".
                Case "&"
                    If ipp1.Text = "6" And l1 = "2" Then
                        puerta6 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "6" And l2 = "2" Then
                        puerta6 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "6" And l3 = "2" Then
                        puerta6 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "6" And l4 = "2" Then
                        puerta6 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "6" And l5 = "2" Then
                        puerta6 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "6" And l6 = "2" Then
                        puerta6 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "6" And l7 = "2" Then
                        puerta6 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "6" And l8 = "2" Then
                        puerta6 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "6" And l9 = "2" Then
                        puerta6 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "6" And l10 = "2" Then
                        puerta6 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "6" And l11 = "2" Then
                        puerta6 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "6" And l12 = "2" Then
                        puerta6 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "6" And l13 = "2" Then
                        puerta6 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "6" And l14 = "2" Then
                        puerta6 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "6" And l15 = "2" Then
                        puerta6 = "15"
                        puerta_encontrada = True

                    ElseIf ipp1.Text = "6" And l1 = "0" Then
                        ' Fallback pass for "&". It is identical to the "$" fallback, so every
                        ' prefix can land on the same catch-all "0" door.
                        puerta6 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "6" And l2 = "0" Then
                        puerta6 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "6" And l3 = "0" Then
                        puerta6 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "6" And l4 = "0" Then
                        puerta6 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "6" And l5 = "0" Then
                        puerta6 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "6" And l6 = "0" Then
                        puerta6 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "6" And l7 = "0" Then
                        puerta6 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "6" And l8 = "0" Then
                        puerta6 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "6" And l9 = "0" Then
                        puerta6 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "6" And l10 = "0" Then
                        puerta6 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "6" And l11 = "0" Then
                        puerta6 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "6" And l12 = "0" Then
                        puerta6 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "6" And l13 = "0" Then
                        puerta6 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "6" And l14 = "0" Then
                        puerta6 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "6" And l15 = "0" Then
                        puerta6 = "15"
                        puerta_encontrada = True
                    Else

                    End If

                ' Same two-pass scan, with "3" as the reader code in the first pass.
                Case "*"
                    If ipp1.Text = "6" And l1 = "3" Then
                        puerta6 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "6" And l2 = "3" Then
                        puerta6 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "6" And l3 = "3" Then
                        puerta6 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "6" And l4 = "3" Then
                        puerta6 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "6" And l5 = "3" Then
                        puerta6 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "6" And l6 = "3" Then
                        puerta6 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "6" And l7 = "3" Then
                        puerta6 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "6" And l8 = "3" Then
                        puerta6 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "6" And l9 = "3" Then
                        puerta6 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "6" And l10 = "3" Then
                        puerta6 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "6" And l11 = "3" Then
                        puerta6 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "6" And l12 = "3" Then
                        puerta6 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "6" And l13 = "3" Then
                        puerta6 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "6" And l14 = "3" Then
                        puerta6 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "6" And l15 = "3" Then
                        puerta6 = "15"
                        puerta_encontrada = True
                    ElseIf ipp1.Text = "6" And l1 = "0" Then
                        puerta6 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "6" And l2 = "0" Then
                        puerta6 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "6" And l3 = "0" Then
                        puerta6 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "6" And l4 = "0" Then
                        puerta6 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "6" And l5 = "0" Then
                        puerta6 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "6" And l6 = "0" Then
                        puerta6 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "6" And l7 = "0" Then
                        puerta6 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "6" And l8 = "0" Then
                        puerta6 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "6" And l9 = "0" Then
                        puerta6 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "6" And l10 = "0" Then
                        puerta6 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "6" And l11 = "0" Then
                        puerta6 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "6" And l12 = "0" Then
                        puerta6 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "6" And l13 = "0" Then
                        puerta6 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "6" And l14 = "0" Then
                        puerta6 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "6" And l15 = "0" Then
                        puerta6 = "15"
                        puerta_encontrada = True
                    Else

                    End If

                ' Last prefix handled. Nothing happens for any other first character, because the
                ' Select has no Case Else.
                Case "#"
                    If ipp1.Text = "6" And l1 = "4" Then
                        puerta6 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "6" And l2 = "4" Then
                        puerta6 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "6" And l3 = "4" Then
                        puerta6 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "6" And l4 = "4" Then
                        puerta6 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "6" And l5 = "4" Then
                        puerta6 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "6" And l6 = "4" Then
                        puerta6 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "6" And l7 = "4" Then
                        puerta6 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "6" And l8 = "4" Then
                        puerta6 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "6" And l9 = "4" Then
                        puerta6 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "6" And l10 = "4" Then
                        puerta6 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "6" And l11 = "4" Then
                        puerta6 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "6" And l12 = "4" Then
                        puerta6 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "6" And l13 = "4" Then
                        puerta6 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "6" And l14 = "4" Then
                        puerta6 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "6" And l15 = "4" Then
                        puerta6 = "15"
                        puerta_encontrada = True
                    ElseIf ipp1.Text = "6" And l1 = "0" Then
                        puerta6 = "1"
                        puerta_encontrada = True
                    ElseIf ipp2.Text = "6" And l2 = "0" Then
                        puerta6 = "2"
                        puerta_encontrada = True
                    ElseIf ipp3.Text = "6" And l3 = "0" Then
                        puerta6 = "3"
                        puerta_encontrada = True
                    ElseIf ipp4.Text = "6" And l4 = "0" Then
                        puerta6 = "4"
                        puerta_encontrada = True
                    ElseIf ipp5.Text = "6" And l5 = "0" Then
                        puerta6 = "5"
                        puerta_encontrada = True
                    ElseIf ipp6.Text = "6" And l6 = "0" Then
                        puerta6 = "6"
                        puerta_encontrada = True
                    ElseIf ipp7.Text = "6" And l7 = "0" Then
                        puerta6 = "7"
                        puerta_encontrada = True
                    ElseIf ipp8.Text = "6" And l8 = "0" Then
                        puerta6 = "8"
                        puerta_encontrada = True
                    ElseIf ipp9.Text = "6" And l9 = "0" Then
                        puerta6 = "9"
                        puerta_encontrada = True
                    ElseIf ipp10.Text = "6" And l10 = "0" Then
                        puerta6 = "10"
                        puerta_encontrada = True
                    ElseIf ipp11.Text = "6" And l11 = "0" Then
                        puerta6 = "11"
                        puerta_encontrada = True
                    ElseIf ipp12.Text = "6" And l12 = "0" Then
                        puerta6 = "12"
                        puerta_encontrada = True
                    ElseIf ipp13.Text = "6" And l13 = "0" Then
                        puerta6 = "13"
                        puerta_encontrada = True
                    ElseIf ipp14.Text = "6" And l14 = "0" Then
                        puerta6 = "14"
                        puerta_encontrada = True
                    ElseIf ipp15.Text = "6" And l15 = "0" Then
                        puerta6 = "15"
                        puerta_encontrada = True
                    Else

                    End If
            End Select
        Else
            ' This is logged on every read while reader control is off, so the log shows why no
            ' door was chosen.
            insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
        End If

        ' With conv_hex_4 set to "1", a body of exactly 10 characters after the reader prefix (the
        ' whole track when it has none) is kept as it is. Any other body is read as a decimal
        ' number and rewritten in uppercase hex, with a "0" inserted after the prefix. For
        ' example, "$12345678" becomes "$0BC614E".
        If conv_hex_4.Text = "1" Then
            ' Hex converts the body from text to a number. A body that does not convert raises an
            ' error, and the empty Catch swallows it, so Track keeps the value it arrived with and
            ' processing goes on.
            Try
                ' pref_conv stays empty unless the first character is a reader prefix, so
                ' Len(pref_conv) is 0 or 1 and the body starts at position 1 or 2.
                Dim pref_conv As String = ""
                If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                    pref_conv = Mid(Track, 1, 1)
                End If
                ' Only the body length counts. "$0012345678" has a 10-character body and passes
                ' through unchanged, prefix included.
                If (Len(Mid(Track, Len(pref_conv) + 1)) = 10) Then

                Else
                    ' The "0" is added no matter how long the hex result is. For example, "&255"
                    ' becomes "&0FF" and "300" becomes "012C".
                    Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))
                End If
            Catch ex As Exception
            End Try
        Else

        End If
        ' largo is measured only after the hex step, because that step may have changed the length
        ' of Track.
        Dim largo As Integer = Len(Track)
        Dim numero_tarjeta As String

        ' The prefix is stripped only for the four reader characters, so a track starting with
        ' anything else is used whole and not shortened. With an empty Track the comparison fails
        ' and numero_tarjeta is empty.
        If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
            ' Drops the first character and keeps the rest. For example, "$0BC614E" becomes
            ' "0BC614E".
            numero_tarjeta = Mid(Track, 2, largo - 1)
        Else
            numero_tarjeta = Track
        End If

        ' largo must be recomputed here because the prefix may have been removed above.
        largo = Len(numero_tarjeta)
        ' Only 11-character numbers are trimmed. With mod_Es empty the first character is dropped,
        ' so "01234567890" becomes "1234567890". With mod_Es "1" the last character is dropped, so
        ' the same input becomes "0123456789". Any other mod_Es value, or any other length, leaves
        ' the number as it is.
        If My.Settings.mod_Es = "" Then
            ' Numbers of 10 or 12 characters skip this trim, so only one exact length is
            ' shortened.
            If Len(numero_tarjeta) = 11 Then
                numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
            Else

            End If
        ElseIf My.Settings.mod_Es = "1" Then
            If Len(numero_tarjeta) = 11 Then
                numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)
            Else

            End If
        Else

        End If

        ' tt6 selects the identification mode. "1" makes one call with menu "0,1,2". "2" makes one
        ' call and then a second call if acc_6_ok comes back True. Any other value makes one call
        ' with whatever menu num_menu_term_6 already holds.
        If tt6.Text = "1" Then

            ' The menu is reset on every read in this mode, so any value left by an earlier read
            ' is dropped.
            num_menu_term_6 = "0,1,2"

            ' Door "6" is the default whenever the search found nothing. That includes reader
            ' control being off, a missing prefix, or no matching door.
            If puerta_encontrada <> True Then
                puerta6 = "6"
            End If
            ' The card number passed here has had its prefix removed and may have been
            ' hex-converted and trimmed to 10 characters.
            UserIdentifytarjeta6(numero_tarjeta)

            act_T6.BackColor = Color.White

        ElseIf tt6.Text = "2" Then

            num_menu_term_6 = "0,1,2"
            ' acc_6_ok is cleared before the first call, so it can be True afterwards only if it
            ' was set during that call.
            acc_6_ok = False
            If puerta_encontrada <> True Then
                puerta6 = "6"
            End If
            Me.UserIdentifytarjeta6(numero_tarjeta)
            ' The second identification happens only when the first one left acc_6_ok True.
            ' Otherwise a single call is made, just as in mode "1".
            If acc_6_ok = True Then
                ' If the first call left the menu as "0", the second call uses "0,2,1". Any other
                ' value is passed on exactly as the first call left it.
                If num_menu_term_6 = "0" Then
                    num_menu_term_6 = "0,2,1"
                End If
                ' The second call uses the same card number and the same puerta6 as the first,
                ' because neither is changed between the two calls.
                Me.UserIdentifytarjeta6(numero_tarjeta)
            End If

            act_T6.BackColor = Color.White
        Else
            ' Unlike the other two modes, this branch never falls back to door "6". When no door
            ' was found, puerta6 keeps the value from an earlier read, and num_menu_term_6 is
            ' rewritten only when it is exactly "0".
            If num_menu_term_6 = "0" Then
                num_menu_term_6 = "0,2,1"
            End If
            ' Exactly one identification call is made here, and acc_6_ok is neither cleared nor
            ' checked afterwards.
            Me.UserIdentifytarjeta6(numero_tarjeta)

            ' The indicator returns to white once the call comes back. Nothing else is reset on
            ' this path, so timeout_t6 and puerta6 keep their values for the next read.
            act_T6.BackColor = Color.White

        End If

    End Sub

End Class
