' Card frames from terminal 12's reader control are handled here. The frame's leading character
' selects a reader, and the per-slot settings ipp1..ipp15 and l1..l15 pick the door number stored
' in puerta12. The card number is then normalized and handed to UserIdentifytarjeta12. Door
' selection runs only when control_lectores is True, but the card-number steps run for every
' frame. The form-level fields puerta12, num_menu_term_12 and acc_12_ok are set before each
' UserIdentifytarjeta12 call, and in mode tt12 = "2" acc_12_ok is read after the first call to
' decide whether a second call runs.
Imports System.Data.OleDb
Imports System.Math
Imports System.Management
Imports System.threading
Imports System.Net.sockets
Imports System.Security.Cryptography
Imports NITGEN.SDK.NBioBSP
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each OnTrack event carries one frame, which may start with "$", "&amp;", "*" or "#". The
    ''' handler logs it, resolves the door, normalizes the card number and ends with one or two
    ''' identification calls, returning nothing.
    ''' </summary>
    Private Sub KBIOMAXctl12_OnTrack(ByVal Track As String) Handles KBIOMAXctl12.OnTrack
        ' timeout_t12 is cleared on every frame before any other processing, so it restarts
        ' whether or not the frame is later matched or converted.
        timeout_t12 = 0
        insertar_notificacion("Terminal 12 Recibio trama OnTrack: " & Track, "1")
        ' entro_lector records whether any slot matched. If it stays False, modes "1" and "2"
        ' below fall back to door "12", while the last branch leaves puerta12 as it was.
        Dim entro_lector As Boolean = False

        ' With control_lectores off, no slot search happens and puerta12 is not touched here, so
        ' only the tt12 fallback further down can set it.
        If control_lectores = True Then

        insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")
        ' Mid is 1-based, so this takes the first character of the frame; an empty Track gives ""
        ' here, which falls to Case Else.
        Dim id_lector As String = Mid(Track, 1, 1)
        insertar_notificacion("Terminal 12 Recibio trama OnTrack Lector : " & id_lector, "0")

        Select Case id_lector
            'lector 1 sensor 1 y 5
            Case "$"
                ' Prefix "$" scans slots 1 to 15 for one assigned to terminal 12 ("12" in ippN)
                ' with lN = "1". Only if none has that value does the second chain take the first
                ' slot with lN = "0". The first match in order wins, so with ipp2 = "12", l2 =
                ' "0", ipp5 = "12", l5 = "1" the result is puerta12 = "5", not "2". Slots whose
                ' ipp text is not "12" are ignored.
                If ipp1.Text = "12" And l1 = "1" Then
                    puerta12 = "1"

                    entro_lector = True
                ElseIf ipp2.Text = "12" And l2 = "1" Then
                    puerta12 = "2"

                    entro_lector = True
                ElseIf ipp3.Text = "12" And l3 = "1" Then
                    puerta12 = "3"

                    entro_lector = True
                ElseIf ipp4.Text = "12" And l4 = "1" Then
                    puerta12 = "4"

                    entro_lector = True
                ElseIf ipp5.Text = "12" And l5 = "1" Then
                    puerta12 = "5"

                    entro_lector = True
                ElseIf ipp6.Text = "12" And l6 = "1" Then
                    puerta12 = "6"

                    entro_lector = True
                ElseIf ipp7.Text = "12" And l7 = "1" Then
                    puerta12 = "7"

                    entro_lector = True
                ElseIf ipp8.Text = "12" And l8 = "1" Then
                    puerta12 = "8"

                    entro_lector = True
                ElseIf ipp9.Text = "12" And l9 = "1" Then
                    puerta12 = "9"

                    entro_lector = True
                ElseIf ipp10.Text = "12" And l10 = "1" Then
                    puerta12 = "10"

                    entro_lector = True
                ElseIf ipp11.Text = "12" And l11 = "1" Then
                    puerta12 = "11"

                    entro_lector = True
                ElseIf ipp12.Text = "12" And l12 = "1" Then
                    puerta12 = "12"

                    entro_lector = True
                ElseIf ipp13.Text = "12" And l13 = "1" Then
                    puerta12 = "13"

                    entro_lector = True
                ElseIf ipp14.Text = "12" And l14 = "1" Then
                    puerta12 = "14"

                    entro_lector = True
                ElseIf ipp15.Text = "12" And l15 = "1" Then
                    puerta12 = "15"

                    entro_lector = True

                    'lector 2 sensor 2 y 6 
                ElseIf ipp1.Text = "12" And l1 = "0" Then
                    ' This second run is the shared fallback: a slot whose l value is "0" answers
                    ' to any of the four prefixes, and each Case branch repeats it after checking
                    ' its own value.
                    puerta12 = "1"

                    entro_lector = True
                ElseIf ipp2.Text = "12" And l2 = "0" Then
                    puerta12 = "2"

                    entro_lector = True
                ElseIf ipp3.Text = "12" And l3 = "0" Then
                    puerta12 = "3"

                    entro_lector = True
                ElseIf ipp4.Text = "12" And l4 = "0" Then
                    puerta12 = "4"

                    entro_lector = True
                ElseIf ipp5.Text = "12" And l5 = "0" Then
                    puerta12 = "5"

                    entro_lector = True
                ElseIf ipp6.Text = "12" And l6 = "0" Then
                    puerta12 = "6"

                    entro_lector = True
                ElseIf ipp7.Text = "12" And l7 = "0" Then
                    puerta12 = "7"

                    entro_lector = True
                ElseIf ipp8.Text = "12" And l8 = "0" Then
                    puerta12 = "8"

                    entro_lector = True
                ElseIf ipp9.Text = "12" And l9 = "0" Then
                    puerta12 = "9"

                    entro_lector = True
                ElseIf ipp10.Text = "12" And l10 = "0" Then
                    puerta12 = "10"

                    entro_lector = True
                ElseIf ipp11.Text = "12" And l11 = "0" Then
                    puerta12 = "11"

                    entro_lector = True
                ElseIf ipp12.Text = "12" And l12 = "0" Then
                    puerta12 = "12"

                    entro_lector = True
                ElseIf ipp13.Text = "12" And l13 = "0" Then
                    puerta12 = "13"

                    entro_lector = True
                ElseIf ipp14.Text = "12" And l14 = "0" Then
                    puerta12 = "14"

                    entro_lector = True
                ElseIf ipp15.Text = "12" And l15 = "0" Then
                    puerta12 = "15"

                    entro_lector = True
                Else

                End If 'fin
            ' Prefix "&" uses the same two-stage search, with lN = "2" in the first stage and lN =
            ' "0" as the fallback.
            Case "&" 'sensor 2 

                If ipp1.Text = "12" And l1 = "2" Then
                    puerta12 = "1"

                    entro_lector = True
                ElseIf ipp2.Text = "12" And l2 = "2" Then
                    puerta12 = "2"

                    entro_lector = True
                ElseIf ipp3.Text = "12" And l3 = "2" Then
                    puerta12 = "3"

                    entro_lector = True
                ElseIf ipp4.Text = "12" And l4 = "2" Then
                    puerta12 = "4"

                    entro_lector = True
                ElseIf ipp5.Text = "12" And l5 = "2" Then
                    puerta12 = "5"

                    entro_lector = True
                ElseIf ipp6.Text = "12" And l6 = "2" Then
                    puerta12 = "6"

                    entro_lector = True
                ElseIf ipp7.Text = "12" And l7 = "2" Then
                    puerta12 = "7"

                    entro_lector = True
                ElseIf ipp8.Text = "12" And l8 = "2" Then
                    puerta12 = "8"

                    entro_lector = True
                ElseIf ipp9.Text = "12" And l9 = "2" Then
                    puerta12 = "9"

                    entro_lector = True
                ElseIf ipp10.Text = "12" And l10 = "2" Then
                    puerta12 = "10"

                    entro_lector = True
                ElseIf ipp11.Text = "12" And l11 = "2" Then
                    puerta12 = "11"

                    entro_lector = True
                ElseIf ipp12.Text = "12" And l12 = "2" Then
                    puerta12 = "12"

                    entro_lector = True
                ElseIf ipp13.Text = "12" And l13 = "2" Then
                    puerta12 = "13"

                    entro_lector = True
                ElseIf ipp14.Text = "12" And l14 = "2" Then
                    puerta12 = "14"

                    entro_lector = True
                ElseIf ipp15.Text = "12" And l15 = "2" Then
                    puerta12 = "15"

                    entro_lector = True

                ElseIf ipp1.Text = "12" And l1 = "0" Then
                    puerta12 = "1"

                    entro_lector = True
                ElseIf ipp2.Text = "12" And l2 = "0" Then
                    puerta12 = "2"

                    entro_lector = True

                'lector 2 
                ElseIf ipp3.Text = "12" And l3 = "0" Then
                    puerta12 = "3"

                    entro_lector = True
                ElseIf ipp4.Text = "12" And l4 = "0" Then
                    puerta12 = "4"

                    entro_lector = True
                ElseIf ipp5.Text = "12" And l5 = "0" Then
                    puerta12 = "5"

                    entro_lector = True
                ElseIf ipp6.Text = "12" And l6 = "0" Then
                    puerta12 = "6"

                    entro_lector = True
                ElseIf ipp7.Text = "12" And l7 = "0" Then
                    puerta12 = "7"

                    entro_lector = True
                ElseIf ipp8.Text = "12" And l8 = "0" Then
                    puerta12 = "8"

                    entro_lector = True
                ElseIf ipp9.Text = "12" And l9 = "0" Then
                    puerta12 = "9"

                    entro_lector = True
                ElseIf ipp10.Text = "12" And l10 = "0" Then
                    puerta12 = "10"

                    entro_lector = True
                ElseIf ipp11.Text = "12" And l11 = "0" Then
                    puerta12 = "11"

                    entro_lector = True
                ElseIf ipp12.Text = "12" And l12 = "0" Then
                    puerta12 = "12"

                    entro_lector = True
                ElseIf ipp13.Text = "12" And l13 = "0" Then
                    puerta12 = "13"

                    entro_lector = True
                ElseIf ipp14.Text = "12" And l14 = "0" Then
                    puerta12 = "14"

                    entro_lector = True
                ElseIf ipp15.Text = "12" And l15 = "0" Then
                    puerta12 = "15"

                    entro_lector = True
                Else

                End If

            ' Prefix "*" looks for lN = "3". Here the "0" fallback sits in a nested If inside the
            ' Else, which gives the same result as the flat ElseIf form used for "$" and "&".
            Case "*" 'sensor 3

                If ipp1.Text = "12" And l1 = "3" Then
                    puerta12 = "1"

                    entro_lector = True
                ElseIf ipp2.Text = "12" And l2 = "3" Then
                    puerta12 = "2"

                    entro_lector = True
                ElseIf ipp3.Text = "12" And l3 = "3" Then
                    puerta12 = "3"

                    entro_lector = True
                ElseIf ipp4.Text = "12" And l4 = "3" Then
                    puerta12 = "4"

                    entro_lector = True
                ElseIf ipp5.Text = "12" And l5 = "3" Then
                    puerta12 = "5"

                    entro_lector = True
                ElseIf ipp6.Text = "12" And l6 = "3" Then
                    puerta12 = "6"

                    entro_lector = True
                ElseIf ipp7.Text = "12" And l7 = "3" Then
                    puerta12 = "7"

                    entro_lector = True
                ElseIf ipp8.Text = "12" And l8 = "3" Then
                    puerta12 = "8"

                    entro_lector = True
                ElseIf ipp9.Text = "12" And l9 = "3" Then
                    puerta12 = "9"

                    entro_lector = True
                ElseIf ipp10.Text = "12" And l10 = "3" Then
                    puerta12 = "10"

                    entro_lector = True
                ElseIf ipp11.Text = "12" And l11 = "3" Then
                    puerta12 = "11"

                    entro_lector = True
                ElseIf ipp12.Text = "12" And l12 = "3" Then
                    puerta12 = "12"

                    entro_lector = True
                ElseIf ipp13.Text = "12" And l13 = "3" Then
                    puerta12 = "13"

                    entro_lector = True
                ElseIf ipp14.Text = "12" And l14 = "3" Then
                    puerta12 = "14"

                    entro_lector = True
                ElseIf ipp15.Text = "12" And l15 = "3" Then
                    puerta12 = "15"

                    entro_lector = True
                Else

                    ' Reached only when no slot for terminal 12 has l value "3".
                    If ipp1.Text = "12" And l1 = "0" Then
                        puerta12 = "1"

                        entro_lector = True
                    ElseIf ipp2.Text = "12" And l2 = "0" Then
                        puerta12 = "2"

                        entro_lector = True
                    ElseIf ipp3.Text = "12" And l3 = "0" Then
                        puerta12 = "3"

                        entro_lector = True
                    ElseIf ipp4.Text = "12" And l4 = "0" Then
                        puerta12 = "4"

                        entro_lector = True
                    ElseIf ipp5.Text = "12" And l5 = "0" Then
                        puerta12 = "5"

                        entro_lector = True
                    ElseIf ipp6.Text = "12" And l6 = "0" Then
                        puerta12 = "6"

                        entro_lector = True
                    ElseIf ipp7.Text = "12" And l7 = "0" Then
                        puerta12 = "7"

                        entro_lector = True
                    ElseIf ipp8.Text = "12" And l8 = "0" Then
                        puerta12 = "8"

                        entro_lector = True
                    ElseIf ipp9.Text = "12" And l9 = "0" Then
                        puerta12 = "9"

                        entro_lector = True
                    ElseIf ipp10.Text = "12" And l10 = "0" Then
                        puerta12 = "10"

                        entro_lector = True
                    ElseIf ipp11.Text = "12" And l11 = "0" Then
                        puerta12 = "11"

                        entro_lector = True
                    ElseIf ipp12.Text = "12" And l12 = "0" Then
                        puerta12 = "12"

                        entro_lector = True
                    ElseIf ipp13.Text = "12" And l13 = "0" Then
                        puerta12 = "13"

                        entro_lector = True
                    ElseIf ipp14.Text = "12" And l14 = "0" Then
                        puerta12 = "14"

                        entro_lector = True
                    ElseIf ipp15.Text = "12" And l15 = "0" Then
                        puerta12 = "15"

                        entro_lector = True
                    Else

                    End If
                End If

            ' Prefix "#" looks for lN = "4", with the same nested "0" fallback as "*".
            Case "#" 'sensor 4
                If ipp1.Text = "12" And l1 = "4" Then
                    puerta12 = "1"

                    entro_lector = True
                ElseIf ipp2.Text = "12" And l2 = "4" Then
                    puerta12 = "2"

                    entro_lector = True
                ElseIf ipp3.Text = "12" And l3 = "4" Then
                    puerta12 = "3"

                    entro_lector = True
                ElseIf ipp4.Text = "12" And l4 = "4" Then
                    puerta12 = "4"

                    entro_lector = True
                ElseIf ipp5.Text = "12" And l5 = "4" Then
                    puerta12 = "5"

                    entro_lector = True
                ElseIf ipp6.Text = "12" And l6 = "4" Then
                    puerta12 = "6"

                    entro_lector = True
                ElseIf ipp7.Text = "12" And l7 = "4" Then
                    puerta12 = "7"

                    entro_lector = True
                ElseIf ipp8.Text = "12" And l8 = "4" Then
                    puerta12 = "8"

                    entro_lector = True
                ElseIf ipp9.Text = "12" And l9 = "4" Then
                    puerta12 = "9"

                    entro_lector = True
                ElseIf ipp10.Text = "12" And l10 = "4" Then
                    puerta12 = "10"

                    entro_lector = True
                ElseIf ipp11.Text = "12" And l11 = "4" Then
                    puerta12 = "11"

                    entro_lector = True
                ElseIf ipp12.Text = "12" And l12 = "4" Then
                    puerta12 = "12"

                    entro_lector = True
                ElseIf ipp13.Text = "12" And l13 = "4" Then
                    puerta12 = "13"

                    entro_lector = True
                ElseIf ipp14.Text = "12" And l14 = "4" Then
                    puerta12 = "14"

                    entro_lector = True
                ElseIf ipp15.Text = "12" And l15 = "4" Then
                    puerta12 = "15"

                    entro_lector = True
                Else

                    If ipp1.Text = "12" And l1 = "0" Then
                        puerta12 = "1"

                        entro_lector = True
                    ElseIf ipp2.Text = "12" And l2 = "0" Then
                        puerta12 = "2"

                        entro_lector = True
                    ElseIf ipp3.Text = "12" And l3 = "0" Then
                        puerta12 = "3"

                        entro_lector = True
                    ElseIf ipp4.Text = "12" And l4 = "0" Then
                        puerta12 = "4"

                        entro_lector = True
                    ElseIf ipp5.Text = "12" And l5 = "0" Then
                        puerta12 = "5"

                        entro_lector = True
                    ElseIf ipp6.Text = "12" And l6 = "0" Then
                        puerta12 = "6"

                        entro_lector = True
                    ElseIf ipp7.Text = "12" And l7 = "0" Then
                        puerta12 = "7"

                        entro_lector = True
                    ElseIf ipp8.Text = "12" And l8 = "0" Then
                        puerta12 = "8"

                        entro_lector = True
                    ElseIf ipp9.Text = "12" And l9 = "0" Then
                        puerta12 = "9"

                        entro_lector = True
                    ElseIf ipp10.Text = "12" And l10 = "0" Then
                        puerta12 = "10"

                        entro_lector = True
                    ElseIf ipp11.Text = "12" And l11 = "0" Then
                        puerta12 = "11"

                        entro_lector = True
                    ElseIf ipp12.Text = "12" And l12 = "0" Then
                        puerta12 = "12"

                        entro_lector = True
                    ElseIf ipp13.Text = "12" And l13 = "0" Then
                        puerta12 = "13"

                        entro_lector = True
                    ElseIf ipp14.Text = "12" And l14 = "0" Then
                        puerta12 = "14"

                        entro_lector = True
                    ElseIf ipp15.Text = "12" And l15 = "0" Then
                        puerta12 = "15"

                        entro_lector = True
                    Else

                    End If

                End If
            ' Frames without one of the four prefixes, including plain card numbers, skip the door
            ' search and leave entro_lector False.
            Case Else


        End Select
        Else 'end contro lectores 
        ' Logged in place of the search; puerta12 keeps whatever value it held before this frame.
        insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
        End If
        ' With conv_hex_4 = "1", a card number that is not already 10 characters is read as
        ' decimal and turned into hex, with a "0" inserted after the reader prefix, if any.
        ' Example: "$12345678" becomes "$0BC614E".
        If conv_hex_4.Text = "1" Then
            ' If the text after the prefix cannot be converted to a number, Hex raises an
            ' exception. The empty Catch then leaves Track exactly as received, so conversion
            ' failures produce no notification.
            Try

                Dim pref_conv As String = ""
                ' The prefix is kept apart so it can be put back in front of the hex result, where
                ' the check further down strips it again.
                If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                    pref_conv = Mid(Track, 1, 1)
                End If
                ' A number part of exactly 10 characters is left as it is; any other length,
                ' shorter or longer, goes through the conversion.
                If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                Else
                    ' Hex returns uppercase digits without leading zeros, so the length of the
                    ' result depends on the value; only one "0" is added ahead of it.
                    Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))
                End If
            Catch ex As Exception

            End Try
        Else

        End If

        Dim largo As Integer
        largo = Len(Track)
        Dim numero_tarjeta As String
        ' The prefix check is repeated because Track may have been rewritten above. The number
        ' part is everything after the first character, and a bare "$" gives an empty
        ' numero_tarjeta.
        If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
            numero_tarjeta = Mid(Track, 2, largo - 1)
        Else
            numero_tarjeta = Track
        End If

        ' largo is recomputed because numero_tarjeta is shorter than Track whenever a prefix was
        ' removed; the trims below use it as the Mid length.
        largo = Len(numero_tarjeta)
        ' An 11-character number is cut to 10 according to mod_Es: with "" the first character is
        ' dropped, with "1" the last. For example, "01234567890" becomes "1234567890" with "" and
        ' "0123456789" with "1". Any other mod_Es value, or any other length, leaves the number
        ' unchanged.
        If My.Settings.mod_Es = "" Then
            If Len(numero_tarjeta) = 11 Then
                numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
            End If
        ElseIf My.Settings.mod_Es = "1" Then
            If Len(numero_tarjeta) = 11 Then
                numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)
            End If
        End If

        ' tt12 decides how many identification passes run. Both "1" and "2" reset num_menu_term_12
        ' to "0,1,2" and default the door to "12" when no slot matched.
        If tt12.Text = "1" Then

            num_menu_term_12 = "0,1,2"
            If entro_lector = False Then
                puerta12 = "12"
            End If
            ' Called once with the normalized number. puerta12 and num_menu_term_12 must already
            ' be set, because they are form fields and not arguments.
            Call UserIdentifytarjeta12(numero_tarjeta)

        ElseIf tt12.Text = "2" Then

            num_menu_term_12 = "0,1,2"
            ' acc_12_ok is cleared before the first call, so a True afterwards can only come from
            ' this call.
            acc_12_ok = False
            If entro_lector = False Then
                puerta12 = "12"
            End If
            Call UserIdentifytarjeta12(numero_tarjeta) ' temporal 

            ' The second pass runs only when the first pass left acc_12_ok True. If
            ' num_menu_term_12 is then "0", it is switched to "0,2,1" before the repeat; otherwise
            ' the value left by the first call is reused.
            If acc_12_ok = True Then
                If num_menu_term_12 = "0" Then
                    num_menu_term_12 = "0,2,1"
                End If

                ' The same numero_tarjeta is passed again, and puerta12 is not reset between the
                ' two passes.
                Call UserIdentifytarjeta12(numero_tarjeta)
            End If

        Else
            ' Any other tt12 value runs one pass without resetting num_menu_term_12 and without
            ' the door fallback. Both values carry over from earlier events unless this frame's
            ' slot search set puerta12. A leftover "0" is widened to "0,2,1".
            If num_menu_term_12 = "0" Then
                num_menu_term_12 = "0,2,1"
            End If
            Call UserIdentifytarjeta12(numero_tarjeta)
        End If

    End Sub
End Class
