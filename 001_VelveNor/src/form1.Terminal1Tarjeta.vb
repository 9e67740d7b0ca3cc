' Handles a card read from terminal 1's reader. It first turns the act_T1 indicator green, then
' either appends the raw track to a file or turns the track into a card number and hands it to
' UserIdentifytarjeta. On the identification path, the track's first character picks a door from
' the fifteen door flags (ippN and lN). An optional decimal-to-hex rewrite and a length trim then
' normalise the number, and the terminal mode in tt1 decides whether identification runs once or
' twice. The door and the menu string go into the form fields puerta and num_menu_term_1 before
' each call rather than being passed as arguments, and the indicator is set back to white at the
' end of each branch.
Imports NITGEN.SDK.NBioBSP
Imports System.Web
Imports System.Web.Mail
Imports System.Web.UI.Page
Imports System.Web.UI
Imports System.Drawing
Imports System.IO.Ports

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every track the reader reports. Track is the raw string: an optional reader prefix
    ''' ("$", "&amp;", "*" or "#") followed by the card number. Everything after the first Try runs
    ''' even when the screen update fails.
    ''' </summary>
    Private Sub KBIOMAXctl1_OnTrack(ByVal Track As String) Handles KBIOMAXctl1.OnTrack
        ' The screen update is wrapped so that a non-numeric N_e_T1 text, which makes Int fail, or
        ' any other display error is swallowed and never stops the card from being processed.
        Try
            act_T1.BackColor = Color.Green
            ' N_e_T1 holds a read counter as text. Int converts it, one is added and the sum is
            ' written back, so "41" becomes "42".
            N_e_T1.Text = Int(N_e_T1.Text) + 1
            ' Repaints the form immediately, so the green indicator and the new count become
            ' visible before the rest of this handler runs rather than after it returns.
            Me.Refresh()
        Catch
        End Try
        ' timeout_t1 is cleared on every read, file mode included, so any count kept in it
        ' restarts from zero whenever a card is presented.
        timeout_t1 = 0

        ' File mode: when this setting is the string "1", the track is only recorded, with no door
        ' lookup and no identification. Any other value, empty included, selects the
        ' identification path.
        If My.Settings.Modo_Archivo_RFID_normal = "1" Then
            ' The record is the terminal number and an underscore in front of the untouched track,
            ' for example "1_$1234567". Neither the hex conversion nor the prefix stripping is
            ' applied here.
            Escribir_Archivo_tag_normal("1_" & Track)
            ' In file mode the indicator returns to white straight after the write, and nothing
            ' else runs for this read.
            act_T1.BackColor = Color.White
        Else
            ' Stays False unless a door match below sets it. The tt1 "1" and "2" branches read it
            ' to decide whether to fall back to door "1".
            Dim puerta_encontrada As Boolean = False
            ' The door lookup runs only with reader control on. When it is off, tt1 modes "1" and
            ' "2" use door "1", and any other tt1 mode leaves puerta as it was before this read.
            If control_lectores = True Then
                ' While the parameter is on, this notification is logged on every read, ahead of
                ' the lookup.
                insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")
                ' The first character of the track is the reader prefix. Only "$", "&", "*" and
                ' "#" are recognised. Any other character leaves puerta unchanged and
                ' puerta_encontrada False.
                Dim cod_lector As String = Mid(Track, 1, 1)
                ' The logged character is whatever the track starts with, including a digit when
                ' the reader sends no prefix.
                insertar_notificacion("Terminal 1 Recibio trama OnTrack Lector : " & cod_lector, "0")
                ' Each prefix stands for a reader code: "$" for "1", "&" for "2", "*" for "3" and
                ' "#" for "4". Every case makes two passes over doors 1 to 15. The first takes the
                ' lowest-numbered door whose ipp flag is "1" and whose l value equals the reader
                ' code. Only if none matched does the second take the lowest enabled door whose l
                ' value is "0". A door whose ipp flag is anything other than "1" is excluded from
                ' both passes.
                Select Case cod_lector
                    ' First pass for reader code "1". Example: with ipp1 "1" and l1 "0", and ipp2
                    ' "1" and l2 "1", a "$" track picks door "2", because exact matches are tried
                    ' before any "0" door.
                    Case "$"
                        If ipp1.Text = "1" And l1 = "1" Then
                            puerta = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "1" And l2 = "1" Then
                            puerta = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "1" And l3 = "1" Then
                            puerta = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "1" And l4 = "1" Then
                            puerta = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "1" And l5 = "1" Then
                            puerta = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "1" And l6 = "1" Then
                            puerta = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "1" And l7 = "1" Then
                            puerta = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "1" And l8 = "1" Then
                            puerta = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "1" And l9 = "1" Then
                            puerta = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "1" And l10 = "1" Then
                            puerta = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "1" And l11 = "1" Then
                            puerta = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "1" And l12 = "1" Then
                            puerta = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "1" And l13 = "1" Then
                            puerta = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "1" And l14 = "1" Then
                            puerta = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "1" And l15 = "1" Then
                            puerta = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "1" And l1 = "0" Then
                            puerta = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "1" And l2 = "0" Then
                            puerta = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "1" And l3 = "0" Then
                            puerta = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "1" And l4 = "0" Then
                            puerta = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "1" And l5 = "0" Then
                            puerta = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "1" And l6 = "0" Then
                            puerta = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "1" And l7 = "0" Then
                            puerta = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "1" And l8 = "0" Then
                            puerta = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "1" And l9 = "0" Then
                            puerta = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "1" And l10 = "0" Then
                            puerta = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "1" And l11 = "0" Then
                            puerta = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "1" And l12 = "0" Then
                            puerta = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "1" And l13 = "0" Then
                            puerta = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "1" And l14 = "0" Then
                            puerta = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "1" And l15 = "0" Then
                            puerta = "15"
                            puerta_encontrada = True
                        End If
                    ' Same two passes with reader code "2". A door whose l value is "1", "3" or
                    ' "4" is never chosen for an "&" track.
                    Case "&"
                        If ipp1.Text = "1" And l1 = "2" Then
                            puerta = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "1" And l2 = "2" Then
                            puerta = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "1" And l3 = "2" Then
                            puerta = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "1" And l4 = "2" Then
                            puerta = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "1" And l5 = "2" Then
                            puerta = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "1" And l6 = "2" Then
                            puerta = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "1" And l7 = "2" Then
                            puerta = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "1" And l8 = "2" Then
                            puerta = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "1" And l9 = "2" Then
                            puerta = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "1" And l10 = "2" Then
                            puerta = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "1" And l11 = "2" Then
                            puerta = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "1" And l12 = "2" Then
                            puerta = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "1" And l13 = "2" Then
                            puerta = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "1" And l14 = "2" Then
                            puerta = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "1" And l15 = "2" Then
                            puerta = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "1" And l1 = "0" Then
                            puerta = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "1" And l2 = "0" Then
                            puerta = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "1" And l3 = "0" Then
                            puerta = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "1" And l4 = "0" Then
                            puerta = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "1" And l5 = "0" Then
                            puerta = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "1" And l6 = "0" Then
                            puerta = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "1" And l7 = "0" Then
                            puerta = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "1" And l8 = "0" Then
                            puerta = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "1" And l9 = "0" Then
                            puerta = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "1" And l10 = "0" Then
                            puerta = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "1" And l11 = "0" Then
                            puerta = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "1" And l12 = "0" Then
                            puerta = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "1" And l13 = "0" Then
                            puerta = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "1" And l14 = "0" Then
                            puerta = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "1" And l15 = "0" Then
                            puerta = "15"
                            puerta_encontrada = True
                        End If
                    ' Same two passes with reader code "3".
                    Case "*"
                        If ipp1.Text = "1" And l1 = "3" Then
                            puerta = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "1" And l2 = "3" Then
                            puerta = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "1" And l3 = "3" Then
                            puerta = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "1" And l4 = "3" Then
                            puerta = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "1" And l5 = "3" Then
                            puerta = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "1" And l6 = "3" Then
                            puerta = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "1" And l7 = "3" Then
                            puerta = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "1" And l8 = "3" Then
                            puerta = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "1" And l9 = "3" Then
                            puerta = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "1" And l10 = "3" Then
                            puerta = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "1" And l11 = "3" Then
                            puerta = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "1" And l12 = "3" Then
                            puerta = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "1" And l13 = "3" Then
                            puerta = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "1" And l14 = "3" Then
                            puerta = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "1" And l15 = "3" Then
                            puerta = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "1" And l1 = "0" Then
                            puerta = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "1" And l2 = "0" Then
                            puerta = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "1" And l3 = "0" Then
                            puerta = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "1" And l4 = "0" Then
                            puerta = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "1" And l5 = "0" Then
                            puerta = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "1" And l6 = "0" Then
                            puerta = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "1" And l7 = "0" Then
                            puerta = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "1" And l8 = "0" Then
                            puerta = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "1" And l9 = "0" Then
                            puerta = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "1" And l10 = "0" Then
                            puerta = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "1" And l11 = "0" Then
                            puerta = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "1" And l12 = "0" Then
                            puerta = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "1" And l13 = "0" Then
                            puerta = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "1" And l14 = "0" Then
                            puerta = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "1" And l15 = "0" Then
                            puerta = "15"
                            puerta_encontrada = True
                        End If
                    ' Same two passes with reader code "4". When a door is found, puerta holds its
                    ' number as a string from "1" to "15" after the Select.
                    Case "#"
                        If ipp1.Text = "1" And l1 = "4" Then
                            puerta = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "1" And l2 = "4" Then
                            puerta = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "1" And l3 = "4" Then
                            puerta = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "1" And l4 = "4" Then
                            puerta = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "1" And l5 = "4" Then
                            puerta = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "1" And l6 = "4" Then
                            puerta = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "1" And l7 = "4" Then
                            puerta = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "1" And l8 = "4" Then
                            puerta = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "1" And l9 = "4" Then
                            puerta = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "1" And l10 = "4" Then
                            puerta = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "1" And l11 = "4" Then
                            puerta = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "1" And l12 = "4" Then
                            puerta = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "1" And l13 = "4" Then
                            puerta = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "1" And l14 = "4" Then
                            puerta = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "1" And l15 = "4" Then
                            puerta = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "1" And l1 = "0" Then
                            puerta = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "1" And l2 = "0" Then
                            puerta = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "1" And l3 = "0" Then
                            puerta = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "1" And l4 = "0" Then
                            puerta = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "1" And l5 = "0" Then
                            puerta = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "1" And l6 = "0" Then
                            puerta = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "1" And l7 = "0" Then
                            puerta = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "1" And l8 = "0" Then
                            puerta = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "1" And l9 = "0" Then
                            puerta = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "1" And l10 = "0" Then
                            puerta = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "1" And l11 = "0" Then
                            puerta = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "1" And l12 = "0" Then
                            puerta = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "1" And l13 = "0" Then
                            puerta = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "1" And l14 = "0" Then
                            puerta = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "1" And l15 = "0" Then
                            puerta = "15"
                            puerta_encontrada = True
                        End If
                End Select
            Else
                ' With reader control off, no door is chosen here, so puerta_encontrada stays False.
                insertar_notificacion("Parametro ( Contro lectores ) desactivado " & control_lectores, "0")
            End If

            ' Conversion runs only when the conv_hex_1 field reads "1", and only after the door
            ' lookup. It keeps the track's first character, so the prefix that was read earlier
            ' still leads the converted track.
            If conv_hex_1.Text = "1" Then
                ' Any failure, such as characters that do not form a number, is caught and leaves
                ' Track exactly as received, because Track is reassigned only after Hex returns.
                Try
                    ' A number that is exactly 10 characters after the reader prefix (the whole
                    ' track when it has none) is taken as already converted and left alone. Any
                    ' other length is read as decimal and rewritten as the prefix, then "0", then
                    ' its hex digits. Example: "$1234567" becomes "$012D687".
                    Dim pref_conv As String = ""
                    ' Only the four reader prefixes are split off from the digits. Any other
                    ' leading character stays part of the number that Hex is given.
                    If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                        pref_conv = Mid(Track, 1, 1)
                    End If
                    ' Only the prefix-free part is counted, so a "$" followed by ten digits is the
                    ' case skipped. A nine-digit value is converted: "$123456789" becomes
                    ' "$075BCD15".
                    If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                    Else
                        ' Hex drops leading zeros, so the length of the result depends on the
                        ' value. The added "0" is one fixed character in front of the hex digits,
                        ' not padding to a set width.
                        Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))
                    End If
                Catch ex As Exception

                End Try
            End If

            ' Track here is the converted value when conversion ran, and otherwise the track as
            ' received.
            Dim largo As Integer = Len(Track)
            Dim numero_tarjeta As String
            ' Same prefix test as in the conversion step. A track that is only a prefix, such as
            ' "$", gives an empty card number.
            If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then

                ' largo - 1 characters from position 2 is everything after the prefix.
                numero_tarjeta = Mid(Track, 2, largo - 1)

            Else
                ' Without a recognised prefix, the whole track, first character included, is the
                ' card number.
                numero_tarjeta = Track
            End If

            ' largo is recomputed because the trims below slice the prefix-free value, not the
            ' original track.
            largo = Len(numero_tarjeta)
            ' mod_Es chooses which end to drop from an 11-character number: an empty setting drops
            ' the first character, and "1" drops the last. Any other setting, or any length other
            ' than 11, leaves the number unchanged.
            If My.Settings.mod_Es = "" Then


                If Len(numero_tarjeta) = 11 Then
                    ' Example: "01234567890" becomes "1234567890". This also removes the "0" added
                    ' by the hex step whenever the hex digits number ten.
                    numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
                End If
            ElseIf My.Settings.mod_Es = "1" Then
                If Len(numero_tarjeta) = 11 Then
                    ' Example: "01234567890" becomes "0123456789", keeping the leading character
                    ' and dropping the final one.
                    numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)
                End If
            End If

            ' tt1 sets the terminal's mode. "1" identifies once with menu "0,1,2". "2" identifies
            ' once, and a second time if that call leaves acc_1_ok True. Any other value
            ' identifies once with the menu string already held, after rewriting "0" to "0,2,1".
            If tt1.Text = "1" Then
                Dim t As String = numero_tarjeta
                ' The menu string is set fresh on every read in this mode, overwriting whatever an
                ' earlier read left.
                num_menu_term_1 = "0,1,2"
                ' When no door was matched, for instance with reader control off or an
                ' unrecognised prefix, door "1" is used.
                If puerta_encontrada = False Then
                    puerta = "1"
                End If
                ' Only the card number is passed. puerta and num_menu_term_1 are form fields,
                ' which is why both are assigned above, before the call.
                Call UserIdentifytarjeta(t)

                ' Set after the call returns, so the indicator stays green for as long as
                ' identification takes.
                act_T1.BackColor = Color.White
            ElseIf tt1.Text = "2" Then
                Dim t As String = numero_tarjeta
                num_menu_term_1 = "0,1,2"
                ' acc_1_ok is cleared before the first call, so a True left over from an earlier
                ' read cannot trigger the second call.
                acc_1_ok = False
                If puerta_encontrada = False Then
                    puerta = "1"
                End If
                Call UserIdentifytarjeta(t)
                ' The second identification happens only when acc_1_ok is True after the first
                ' call returns.
                If acc_1_ok = True Then
                    ' Only when the first call left the menu string at "0" is it switched to
                    ' "0,2,1". Any other value, "0,1,2" included, is reused unchanged for the
                    ' second call.
                    If num_menu_term_1 = "0" Then
                        num_menu_term_1 = "0,2,1"
                    End If
                    ' Same card number and same puerta as the first call; only the menu string may
                    ' differ.
                    Call UserIdentifytarjeta(t)
                End If

                ' After one or both calls, the indicator turns white.
                act_T1.BackColor = Color.White
            Else

                ' For any other tt1 value, puerta is not defaulted, so when no door was matched it
                ' keeps the value from an earlier read.
                Dim t As String = numero_tarjeta
                ' num_menu_term_1 is not reset in this mode. It carries whatever an earlier read
                ' or call left, and only "0" is rewritten to "0,2,1".
                If num_menu_term_1 = "0" Then
                    num_menu_term_1 = "0,2,1"
                End If


                ' A single identification with the door and menu string as they stand.
                Call UserIdentifytarjeta(t)
                ' The indicator turns white once the call has returned.
                act_T1.BackColor = Color.White
            End If
        End If


    End Sub

End Class
