' Handles a card read reported by the KBIOMAXctl11 control and passes a cleaned card number to
' UserIdentifytarjeta11. The raw track is logged first. When control_lectores is on, the leading
' reader marker is matched against fifteen slot pairs (ippN.Text and lN) to choose a door, which
' is stored in the form-level field puerta11. The track is then normalised in a fixed order:
' optional hexadecimal conversion, marker removal, then trimming of 11-character values according
' to My.Settings.mod_Es. Finally tt11.Text picks how many identification calls run, with puerta11,
' num_menu_term_11 and acc_11_ok set or reset before each call.
Imports System.Management
Imports System.Media
Imports System.IO.Ports
Imports NBioBSPCOMLib
Imports System.DirectoryServices
Imports System.Data.OleDb
Imports MySql.Data.Types
Imports MySql.Data.MySqlClient
Imports System.Web
Imports System.Web.HttpUtility
Imports System.Text.UTF8Encoding
Imports System.Net.Mail
Imports NITGEN.SDK.NBioBSP


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per OnTrack event with the track text exactly as the control delivered it. The
    ''' steps are ordered: door lookup and logging read the marker before it is stripped, and the
    ''' hex check measures the number with the marker excluded. The handler returns nothing; its
    ''' results are the form fields it writes and the UserIdentifytarjeta11 calls it makes.
    ''' </summary>
    Private Sub KBIOMAXctl11_OnTrack(ByVal Track As String) Handles KBIOMAXctl11.OnTrack

        ' The counter is zeroed before any parsing, so every received track resets it, including
        ' ones that later match no door or fail conversion.
        timeout_t11 = 0
        ' Logged before conversion and marker removal, so the notification shows the track in its
        ' raw form, marker included.
        insertar_notificacion("Terminal 11 Recibio trama OnTrack: " & Track, "1")
        ' Starts False and becomes True only when the lookup below finds a slot. The tt11 branches
        ' at the end read it to decide whether puerta11 gets the default "11".
        Dim para_puerta As Boolean
        ' When this is off, the lookup is skipped entirely, so para_puerta stays False and
        ' puerta11 is not touched here.
        If control_lectores = True Then
            insertar_notificacion("Parametro ( Control LEctores ) activado " & control_lectores, "0")
            ' The first character identifies the reader. For an empty track Mid returns an empty
            ' string, which matches no Case below, so no door is resolved.
            Dim lector_recibido As String = Mid(Track, 1, 1)
            insertar_notificacion("Terminal 11 Recibio trama OnTrack Lector : " & lector_recibido, "0")
            If lector_recibido = "$" Or lector_recibido = "&" Or lector_recibido = "*" Or lector_recibido = "#" Then

            Else


            End If
            ' Each marker maps to a code compared with the lN fields: "$" to "1", "&" to "2", "*"
            ' to "3", "#" to "4". Slots 1 to 15 are scanned for ippN.Text = "11" with lN equal to
            ' that code. If none matches, a second scan takes the first slot with ippN.Text = "11"
            ' and lN = "0". An exact code always beats the "0" fallback, whatever the slot order.
            ' Example: ipp3 = "11", l3 = "0", ipp7 = "11", l7 = "2" and marker "&" gives puerta11
            ' = "7", not "3".
            Select Case lector_recibido
                ' Looks for slots with code "1" first; the fallback scan starts where the exact
                ' matches end.
                Case "$"
                    If ipp1.Text = "11" And l1 = "1" Then
                        puerta11 = "1"
                        para_puerta = True
                    ElseIf ipp2.Text = "11" And l2 = "1" Then
                        puerta11 = "2"
                        para_puerta = True
                    ElseIf ipp3.Text = "11" And l3 = "1" Then
                        puerta11 = "3"
                        para_puerta = True
                    ElseIf ipp4.Text = "11" And l4 = "1" Then
                        puerta11 = "4"
                        para_puerta = True
                    ElseIf ipp5.Text = "11" And l5 = "1" Then
                        puerta11 = "5"
                        para_puerta = True
                    ElseIf ipp6.Text = "11" And l6 = "1" Then
                        puerta11 = "6"
                        para_puerta = True
                    ElseIf ipp7.Text = "11" And l7 = "1" Then
                        puerta11 = "7"
                        para_puerta = True
                    ElseIf ipp8.Text = "11" And l8 = "1" Then
                        puerta11 = "8"
                        para_puerta = True
                    ElseIf ipp9.Text = "11" And l9 = "1" Then
                        puerta11 = "9"
                        para_puerta = True
                    ElseIf ipp10.Text = "11" And l10 = "1" Then
                        puerta11 = "10"
                        para_puerta = True
                    ElseIf ipp11.Text = "11" And l11 = "1" Then
                        puerta11 = "11"
                        para_puerta = True
                    ElseIf ipp12.Text = "11" And l12 = "1" Then
                        puerta11 = "12"
                        para_puerta = True
                    ElseIf ipp13.Text = "11" And l13 = "1" Then
                        puerta11 = "13"
                        para_puerta = True
                    ElseIf ipp14.Text = "11" And l14 = "1" Then
                        puerta11 = "14"
                        para_puerta = True
                    ElseIf ipp15.Text = "11" And l15 = "1" Then
                        puerta11 = "15"
                        para_puerta = True
                    ElseIf ipp1.Text = "11" And l1 = "0" Then
                        puerta11 = "1"
                        para_puerta = True
                    ElseIf ipp2.Text = "11" And l2 = "0" Then
                        puerta11 = "2"
                        para_puerta = True
                    ElseIf ipp3.Text = "11" And l3 = "0" Then
                        puerta11 = "3"
                        para_puerta = True
                    ElseIf ipp4.Text = "11" And l4 = "0" Then
                        puerta11 = "4"
                        para_puerta = True
                    ElseIf ipp5.Text = "11" And l5 = "0" Then
                        puerta11 = "5"
                        para_puerta = True
                    ElseIf ipp6.Text = "11" And l6 = "0" Then
                        puerta11 = "6"
                        para_puerta = True
                    ElseIf ipp7.Text = "11" And l7 = "0" Then
                        puerta11 = "7"
                        para_puerta = True
                    ElseIf ipp8.Text = "11" And l8 = "0" Then
                        puerta11 = "8"
                        para_puerta = True
                    ElseIf ipp9.Text = "11" And l9 = "0" Then
                        puerta11 = "9"
                        para_puerta = True
                    ElseIf ipp10.Text = "11" And l10 = "0" Then
                        puerta11 = "10"
                        para_puerta = True
                    ElseIf ipp11.Text = "11" And l11 = "0" Then
                        puerta11 = "11"
                        para_puerta = True
                    ElseIf ipp12.Text = "11" And l12 = "0" Then
                        puerta11 = "12"
                        para_puerta = True
                    ElseIf ipp13.Text = "11" And l13 = "0" Then
                        puerta11 = "13"
                        para_puerta = True
                    ElseIf ipp14.Text = "11" And l14 = "0" Then
                        puerta11 = "14"
                        para_puerta = True
                    ElseIf ipp15.Text = "11" And l15 = "0" Then
                        puerta11 = "15"
                        para_puerta = True
                    Else

                    End If


                ' Same two-pass scan as "$", but the exact match is on lN = "2".
                Case "&"
                    If ipp1.Text = "11" And l1 = "2" Then
                        puerta11 = "1"
                        para_puerta = True
                    ElseIf ipp2.Text = "11" And l2 = "2" Then
                        puerta11 = "2"
                        para_puerta = True
                    ElseIf ipp3.Text = "11" And l3 = "2" Then
                        puerta11 = "3"
                        para_puerta = True
                    ElseIf ipp4.Text = "11" And l4 = "2" Then
                        puerta11 = "4"
                        para_puerta = True
                    ElseIf ipp5.Text = "11" And l5 = "2" Then
                        puerta11 = "5"
                        para_puerta = True
                    ElseIf ipp6.Text = "11" And l6 = "2" Then
                        puerta11 = "6"
                        para_puerta = True
                    ElseIf ipp7.Text = "11" And l7 = "2" Then
                        puerta11 = "7"
                        para_puerta = True
                    ElseIf ipp8.Text = "11" And l8 = "2" Then
                        puerta11 = "8"
                        para_puerta = True
                    ElseIf ipp9.Text = "11" And l9 = "2" Then
                        puerta11 = "9"
                        para_puerta = True
                    ElseIf ipp10.Text = "11" And l10 = "2" Then
                        puerta11 = "10"
                        para_puerta = True
                    ElseIf ipp11.Text = "11" And l11 = "2" Then
                        puerta11 = "11"
                        para_puerta = True
                    ElseIf ipp12.Text = "11" And l12 = "2" Then
                        puerta11 = "12"
                        para_puerta = True
                    ElseIf ipp13.Text = "11" And l13 = "2" Then
                        puerta11 = "13"
                        para_puerta = True
                    ElseIf ipp14.Text = "11" And l14 = "2" Then
                        puerta11 = "14"
                        para_puerta = True
                    ElseIf ipp15.Text = "11" And l15 = "2" Then
                        puerta11 = "15"
                        para_puerta = True
                    ElseIf ipp1.Text = "11" And l1 = "0" Then
                        puerta11 = "1"
                        para_puerta = True
                    ElseIf ipp2.Text = "11" And l2 = "0" Then
                        puerta11 = "2"
                        para_puerta = True
                    ElseIf ipp3.Text = "11" And l3 = "0" Then
                        puerta11 = "3"
                        para_puerta = True
                    ElseIf ipp4.Text = "11" And l4 = "0" Then
                        puerta11 = "4"
                        para_puerta = True
                    ElseIf ipp5.Text = "11" And l5 = "0" Then
                        puerta11 = "5"
                        para_puerta = True
                    ElseIf ipp6.Text = "11" And l6 = "0" Then
                        puerta11 = "6"
                        para_puerta = True
                    ElseIf ipp7.Text = "11" And l7 = "0" Then
                        puerta11 = "7"
                        para_puerta = True
                    ElseIf ipp8.Text = "11" And l8 = "0" Then
                        puerta11 = "8"
                        para_puerta = True
                    ElseIf ipp9.Text = "11" And l9 = "0" Then
                        puerta11 = "9"
                        para_puerta = True
                    ElseIf ipp10.Text = "11" And l10 = "0" Then
                        puerta11 = "10"
                        para_puerta = True
                    ElseIf ipp11.Text = "11" And l11 = "0" Then
                        puerta11 = "11"
                        para_puerta = True
                    ElseIf ipp12.Text = "11" And l12 = "0" Then
                        puerta11 = "12"
                        para_puerta = True
                    ElseIf ipp13.Text = "11" And l13 = "0" Then
                        puerta11 = "13"
                        para_puerta = True
                    ElseIf ipp14.Text = "11" And l14 = "0" Then
                        puerta11 = "14"
                        para_puerta = True
                    ElseIf ipp15.Text = "11" And l15 = "0" Then
                        puerta11 = "15"
                        para_puerta = True
                    Else

                    End If


                ' Same two-pass scan, with the exact match on lN = "3".
                Case "*"
                    If ipp1.Text = "11" And l1 = "3" Then
                        puerta11 = "1"
                        para_puerta = True
                    ElseIf ipp2.Text = "11" And l2 = "3" Then
                        puerta11 = "2"
                        para_puerta = True
                    ElseIf ipp3.Text = "11" And l3 = "3" Then
                        puerta11 = "3"
                        para_puerta = True
                    ElseIf ipp4.Text = "11" And l4 = "3" Then
                        puerta11 = "4"
                        para_puerta = True
                    ElseIf ipp5.Text = "11" And l5 = "3" Then
                        puerta11 = "5"
                        para_puerta = True
                    ElseIf ipp6.Text = "11" And l6 = "3" Then
                        puerta11 = "6"
                        para_puerta = True
                    ElseIf ipp7.Text = "11" And l7 = "3" Then
                        puerta11 = "7"
                        para_puerta = True
                    ElseIf ipp8.Text = "11" And l8 = "3" Then
                        puerta11 = "8"
                        para_puerta = True
                    ElseIf ipp9.Text = "11" And l9 = "3" Then
                        puerta11 = "9"
                        para_puerta = True
                    ElseIf ipp10.Text = "11" And l10 = "3" Then
                        puerta11 = "10"
                        para_puerta = True
                    ElseIf ipp11.Text = "11" And l11 = "3" Then
                        puerta11 = "11"
                        para_puerta = True
                    ElseIf ipp12.Text = "11" And l12 = "3" Then
                        puerta11 = "12"
                        para_puerta = True
                    ElseIf ipp13.Text = "11" And l13 = "3" Then
                        puerta11 = "13"
                        para_puerta = True
                    ElseIf ipp14.Text = "11" And l14 = "3" Then
                        puerta11 = "14"
                        para_puerta = True
                    ElseIf ipp15.Text = "11" And l15 = "3" Then
                        puerta11 = "15"
                        para_puerta = True
                    ElseIf ipp1.Text = "11" And l1 = "0" Then
                        puerta11 = "1"
                        para_puerta = True
                    ElseIf ipp2.Text = "11" And l2 = "0" Then
                        puerta11 = "2"
                        para_puerta = True
                    ElseIf ipp3.Text = "11" And l3 = "0" Then
                        puerta11 = "3"
                        para_puerta = True
                    ElseIf ipp4.Text = "11" And l4 = "0" Then
                        puerta11 = "4"
                        para_puerta = True
                    ElseIf ipp5.Text = "11" And l5 = "0" Then
                        puerta11 = "5"
                        para_puerta = True
                    ElseIf ipp6.Text = "11" And l6 = "0" Then
                        puerta11 = "6"
                        para_puerta = True
                    ElseIf ipp7.Text = "11" And l7 = "0" Then
                        puerta11 = "7"
                        para_puerta = True
                    ElseIf ipp8.Text = "11" And l8 = "0" Then
                        puerta11 = "8"
                        para_puerta = True
                    ElseIf ipp9.Text = "11" And l9 = "0" Then
                        puerta11 = "9"
                        para_puerta = True
                    ElseIf ipp10.Text = "11" And l10 = "0" Then
                        puerta11 = "10"
                        para_puerta = True
                    ElseIf ipp11.Text = "11" And l11 = "0" Then
                        puerta11 = "11"
                        para_puerta = True
                    ElseIf ipp12.Text = "11" And l12 = "0" Then
                        puerta11 = "12"
                        para_puerta = True
                    ElseIf ipp13.Text = "11" And l13 = "0" Then
                        puerta11 = "13"
                        para_puerta = True
                    ElseIf ipp14.Text = "11" And l14 = "0" Then
                        puerta11 = "14"
                        para_puerta = True
                    ElseIf ipp15.Text = "11" And l15 = "0" Then
                        puerta11 = "15"
                        para_puerta = True
                    Else

                    End If


                ' Same two-pass scan, with the exact match on lN = "4".
                Case "#"
                    If ipp1.Text = "11" And l1 = "4" Then
                        puerta11 = "1"
                        para_puerta = True
                    ElseIf ipp2.Text = "11" And l2 = "4" Then
                        puerta11 = "2"
                        para_puerta = True
                    ElseIf ipp3.Text = "11" And l3 = "4" Then
                        puerta11 = "3"
                        para_puerta = True
                    ElseIf ipp4.Text = "11" And l4 = "4" Then
                        puerta11 = "4"
                        para_puerta = True
                    ElseIf ipp5.Text = "11" And l5 = "4" Then
                        puerta11 = "5"
                        para_puerta = True
                    ElseIf ipp6.Text = "11" And l6 = "4" Then
                        puerta11 = "6"
                        para_puerta = True
                    ElseIf ipp7.Text = "11" And l7 = "4" Then
                        puerta11 = "7"
                        para_puerta = True
                    ElseIf ipp8.Text = "11" And l8 = "4" Then
                        puerta11 = "8"
                        para_puerta = True
                    ElseIf ipp9.Text = "11" And l9 = "4" Then
                        puerta11 = "9"
                        para_puerta = True
                    ElseIf ipp10.Text = "11" And l10 = "4" Then
                        puerta11 = "10"
                        para_puerta = True
                    ElseIf ipp11.Text = "11" And l11 = "4" Then
                        puerta11 = "11"
                        para_puerta = True
                    ElseIf ipp12.Text = "11" And l12 = "4" Then
                        puerta11 = "12"
                        para_puerta = True
                    ElseIf ipp13.Text = "11" And l13 = "4" Then
                        puerta11 = "13"
                        para_puerta = True
                    ElseIf ipp14.Text = "11" And l14 = "4" Then
                        puerta11 = "14"
                        para_puerta = True
                    ElseIf ipp15.Text = "11" And l15 = "4" Then
                        puerta11 = "15"
                        para_puerta = True
                    ElseIf ipp1.Text = "11" And l1 = "0" Then
                        puerta11 = "1"
                        para_puerta = True
                    ElseIf ipp2.Text = "11" And l2 = "0" Then
                        puerta11 = "2"
                        para_puerta = True
                    ElseIf ipp3.Text = "11" And l3 = "0" Then
                        puerta11 = "3"
                        para_puerta = True
                    ElseIf ipp4.Text = "11" And l4 = "0" Then
                        puerta11 = "4"
                        para_puerta = True
                    ElseIf ipp5.Text = "11" And l5 = "0" Then
                        puerta11 = "5"
                        para_puerta = True
                    ElseIf ipp6.Text = "11" And l6 = "0" Then
                        puerta11 = "6"
                        para_puerta = True
                    ElseIf ipp7.Text = "11" And l7 = "0" Then
                        puerta11 = "7"
                        para_puerta = True
                    ElseIf ipp8.Text = "11" And l8 = "0" Then
                        puerta11 = "8"
                        para_puerta = True
                    ElseIf ipp9.Text = "11" And l9 = "0" Then
                        puerta11 = "9"
                        para_puerta = True
                    ElseIf ipp10.Text = "11" And l10 = "0" Then
                        puerta11 = "10"
                        para_puerta = True
                    ElseIf ipp11.Text = "11" And l11 = "0" Then
                        puerta11 = "11"
                        para_puerta = True
                    ElseIf ipp12.Text = "11" And l12 = "0" Then
                        puerta11 = "12"
                        para_puerta = True
                    ElseIf ipp13.Text = "11" And l13 = "0" Then
                        puerta11 = "13"
                        para_puerta = True
                    ElseIf ipp14.Text = "11" And l14 = "0" Then
                        puerta11 = "14"
                        para_puerta = True
                    ElseIf ipp15.Text = "11" And l15 = "0" Then
                        puerta11 = "15"
                        para_puerta = True
                    Else

                    End If

            End Select
        Else
            ' Only logs. With the lookup skipped, modes 1 and 2 below default puerta11 to "11",
            ' and the last branch keeps its previous value.
            insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")

        End If


        ' Optional conversion of a decimal card number into hexadecimal text. It runs while the
        ' marker is still attached, so the marker is split off and put back around the result.
        If conv_hex_4.Text = "1" Then
            Try
                ' Stays empty when the track has no marker. Len(pref_conv) is then 0, and the
                ' number is taken from position 1.
                Dim pref_conv As String = ""
                ' Only these four characters count as markers. Any other first character is
                ' treated as part of the number.
                If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                    pref_conv = Mid(Track, 1, 1)
                End If
                ' A number part of exactly 10 characters is left unchanged. Anything shorter or
                ' longer is converted.
                If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                Else
                    ' Example: "$12345678" has the 8-character part "12345678", and Hex gives
                    ' "BC614E", so Track becomes "$0BC614E". Text that Hex cannot convert to a
                    ' whole number throws, and the empty Catch leaves Track exactly as it was.
                    Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))
                End If
            Catch ex As Exception

            End Try
        Else
        End If

        ' Length taken before removing the marker, so Mid(Track, 2, length - 1) returns everything
        ' after the first character.
        Dim lon_de_trama As Integer
        lon_de_trama = Len(Track)
        ' Removes the reader marker whether or not the hex conversion ran. From here on Track
        ' holds only the card number.
        If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
            Track = Mid(Track, 2, lon_de_trama - 1)
        End If
        ' Measured again because removing the marker shortened the text. The trims below must use
        ' this new length, or they would keep one character too many.
        lon_de_trama = Len(Track)

        ' Only 11-character values are trimmed, down to 10. An empty mod_Es drops the first
        ' character, "1" drops the last, and any other setting leaves the value as is. Example:
        ' "12345678901" becomes "2345678901" with "" and "1234567890" with "1".
        If My.Settings.mod_Es = "" Then

            ' Mid from position 2 for length - 1 characters keeps everything except the leading
            ' character.
            If Len(Track) = 11 Then
                Track = Mid(Track, 2, lon_de_trama - 1)
            End If


        ElseIf My.Settings.mod_Es = "1" Then
            ' Mid from position 1 for length - 1 characters keeps everything except the trailing
            ' character.
            If Len(Track) = 11 Then
                Track = Mid(Track, 1, lon_de_trama - 1)
            End If
        End If
        ' tt11.Text selects the flow. Mode "1" makes one call. Mode "2" may make a second call
        ' depending on acc_11_ok. Any other value makes one call without defaulting the door.
        If tt11.Text = "1" Then
            num_menu_term_11 = "0,1,2"
            ' No slot was resolved, either because the lookup was off or nothing matched, so the
            ' door falls back to "11".
            If para_puerta = False Then
                puerta11 = "11"
            End If


            ' num_menu_term_11 and puerta11 are set just above because they are form-level fields
            ' this call works with. Moving the assignments after the call would leave it using
            ' values from the previous event.
            UserIdentifytarjeta11(Track)


        ElseIf tt11.Text = "2" Then

            ' Set to the same list as mode "1" before the first call of this mode.
            num_menu_term_11 = "0,1,2"
            ' Cleared right before the call, so a True read afterwards comes from this call and
            ' not from an earlier card.
            acc_11_ok = False
            If para_puerta = False Then
                puerta11 = "11"
            End If


            ' First identification pass. Its effect on acc_11_ok and num_menu_term_11 decides
            ' whether the second pass runs.
            UserIdentifytarjeta11(Track)
            ' The same track is identified a second time only when the first pass left acc_11_ok
            ' True. Otherwise this event ends after one call.
            If acc_11_ok = True Then
                ' Rewritten only when the field is exactly "0" after the first pass. Any other
                ' value, including the "0,1,2" set above, is passed on unchanged to the second
                ' call.
                If num_menu_term_11 = "0" Then
                    num_menu_term_11 = "0,2,1"
                End If
                ' Second call with the same normalised Track and the same puerta11. Only
                ' num_menu_term_11 may differ from the first call.
                UserIdentifytarjeta11(Track)
            End If

        Else
            ' This branch does not reset num_menu_term_11 or default puerta11. Both keep their
            ' values from earlier events unless the lookup above set puerta11. A value of "0" is
            ' still widened to "0,2,1" before the call.
            If num_menu_term_11 = "0" Then
                num_menu_term_11 = "0,2,1"
            End If
            ' Single identification call for any tt11 value other than "1" or "2", including an
            ' empty one.
            UserIdentifytarjeta11(Track)
        End If

    End Sub
End Class
