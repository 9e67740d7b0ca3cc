' Handles each card frame that terminal 10's KBIOMAXctl10 control reports through OnTrack, turning
' it into a door number and a card number before calling UserIdentifytarjeta10. When
' control_lectores is on, the frame's first character selects a reader slot. The form's ipp1 to
' ipp15 fields and l1 to l15 values are then scanned for a door bound to terminal "10" on that
' slot, with a door on slot "0" as fallback. The card text may next be converted to hex, has its
' marker removed, and is cut from 11 to 10 characters according to My.Settings.mod_Es. The shared
' fields puerta10 and num_menu_term_10 are set before the identification call, and tt10 together
' with acc_10_ok decides whether a second call follows.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.DirectoryServices
Imports System.Web.HttpUtility
Imports System.Web
Imports System.Management
Imports Microsoft.Win32

Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' Runs once per frame. Track may start with one of the reader markers $, &amp;, * or #,
    ''' followed by the card number; any other first character is treated as part of the card number
    ''' itself. Besides timeout_t10, the method writes the form-level fields puerta10 and
    ''' num_menu_term_10, and in one branch acc_10_ok.
    ''' </summary>
    Private Sub KBIOMAXctl10_OnTrack(ByVal Track As String) Handles KBIOMAXctl10.OnTrack

        ' Cleared first, on every frame, whatever the frame turns out to contain.
        timeout_t10 = 0


        ' Logged with level argument "1" before any parsing, so the raw frame is recorded with its
        ' marker even when later steps find no door.
        insertar_notificacion("Terminal 10 Recibio trama OnTrack: " + Track, "1")

        ' Starts as False and becomes True only when a slot lookup below finds a door. It later
        ' decides whether puerta10 is overwritten with the default "10".
        Dim puerta_op As Boolean
        ' When reader control is off, none of the lookup runs and puerta_op stays False.
        If control_lectores Then
            insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")

            Dim lector_id As String

            ' First character of the frame. An empty frame yields an empty string, which matches
            ' no Case below.
            lector_id = Mid(Track, 1, 1)

            insertar_notificacion("Terminal 10 Recibio trama OnTrack Lector : " + lector_id, "0")

            ' Each marker maps to one slot value: $ to "1", & to "2", * to "3" and # to "4". Door
            ' n qualifies when ippn.Text is "10" and ln equals that slot. Any other first
            ' character matches no Case, which leaves puerta10 untouched and puerta_op False.
            Select Case lector_id

                Case "$"
                    ' First pass: the lowest-numbered door from 1 to 15 whose terminal field is
                    ' "10" and whose slot is "1" wins. For example, if ipp4 and ipp9 both read
                    ' "10", l4 is "0" and l9 is "1", then door 9 is chosen. Door 4 loses even
                    ' though its number is lower, because every slot-specific check comes before
                    ' the "0" fallback.
                    If ipp1.Text = "10" And l1 = "1" Then
                        puerta10 = "1"
                        puerta_op = True
                    ElseIf ipp2.Text = "10" And l2 = "1" Then
                        puerta10 = "2"
                        puerta_op = True
                    ElseIf ipp3.Text = "10" And l3 = "1" Then
                        puerta10 = "3"
                        puerta_op = True
                    ElseIf ipp4.Text = "10" And l4 = "1" Then
                        puerta10 = "4"
                        puerta_op = True
                    ElseIf ipp5.Text = "10" And l5 = "1" Then
                        puerta10 = "5"
                        puerta_op = True
                    ElseIf ipp6.Text = "10" And l6 = "1" Then
                        puerta10 = "6"
                        puerta_op = True
                    ElseIf ipp7.Text = "10" And l7 = "1" Then
                        puerta10 = "7"
                        puerta_op = True
                    ElseIf ipp8.Text = "10" And l8 = "1" Then
                        puerta10 = "8"
                        puerta_op = True
                    ElseIf ipp9.Text = "10" And l9 = "1" Then
                        puerta10 = "9"
                        puerta_op = True
                    ElseIf ipp10.Text = "10" And l10 = "1" Then
                        puerta10 = "10"
                        puerta_op = True
                    ElseIf ipp11.Text = "10" And l11 = "1" Then
                        puerta10 = "11"
                        puerta_op = True
                    ElseIf ipp12.Text = "10" And l12 = "1" Then
                        puerta10 = "12"
                        puerta_op = True
                    ElseIf ipp13.Text = "10" And l13 = "1" Then
                        puerta10 = "13"
                        puerta_op = True
                    ElseIf ipp14.Text = "10" And l14 = "1" Then
                        puerta10 = "14"
                        puerta_op = True
                    ElseIf ipp15.Text = "10" And l15 = "1" Then
                        puerta10 = "15"
                        puerta_op = True
                    ElseIf ipp1.Text = "10" And l1 = "0" Then
                        puerta10 = "1"
                        puerta_op = True
                    ElseIf ipp2.Text = "10" And l2 = "0" Then
                        puerta10 = "2"
                        puerta_op = True
                    ElseIf ipp3.Text = "10" And l3 = "0" Then
                        puerta10 = "3"
                        puerta_op = True
                    ElseIf ipp4.Text = "10" And l4 = "0" Then
                        puerta10 = "4"
                        puerta_op = True
                    ElseIf ipp5.Text = "10" And l5 = "0" Then
                        puerta10 = "5"
                        puerta_op = True
                    ElseIf ipp6.Text = "10" And l6 = "0" Then
                        puerta10 = "6"
                        puerta_op = True
                    ElseIf ipp7.Text = "10" And l7 = "0" Then
                        puerta10 = "7"
                        puerta_op = True
                    ElseIf ipp8.Text = "10" And l8 = "0" Then
                        puerta10 = "8"
                        puerta_op = True
                    ElseIf ipp9.Text = "10" And l9 = "0" Then
                        puerta10 = "9"
                        puerta_op = True
                    ElseIf ipp10.Text = "10" And l10 = "0" Then
                        puerta10 = "10"
                        puerta_op = True
                    ElseIf ipp11.Text = "10" And l11 = "0" Then
                        puerta10 = "11"
                        puerta_op = True
                    ElseIf ipp12.Text = "10" And l12 = "0" Then
                        puerta10 = "12"
                        puerta_op = True
                    ElseIf ipp13.Text = "10" And l13 = "0" Then
                        puerta10 = "13"
                        puerta_op = True
                    ElseIf ipp14.Text = "10" And l14 = "0" Then
                        puerta10 = "14"
                        puerta_op = True
                    ElseIf ipp15.Text = "10" And l15 = "0" Then
                        puerta10 = "15"
                        puerta_op = True
                    End If

                ' Same two-pass search as the $ case, matching slot "2" first, then "0".
                Case "&"

                    If ipp1.Text = "10" And l1 = "2" Then
                        puerta10 = "1"
                        puerta_op = True
                    ElseIf ipp2.Text = "10" And l2 = "2" Then
                        puerta10 = "2"
                        puerta_op = True
                    ElseIf ipp3.Text = "10" And l3 = "2" Then
                        puerta10 = "3"
                        puerta_op = True
                    ElseIf ipp4.Text = "10" And l4 = "2" Then
                        puerta10 = "4"
                        puerta_op = True
                    ElseIf ipp5.Text = "10" And l5 = "2" Then
                        puerta10 = "5"
                        puerta_op = True
                    ElseIf ipp6.Text = "10" And l6 = "2" Then
                        puerta10 = "6"
                        puerta_op = True
                    ElseIf ipp7.Text = "10" And l7 = "2" Then
                        puerta10 = "7"
                        puerta_op = True
                    ElseIf ipp8.Text = "10" And l8 = "2" Then
                        puerta10 = "8"
                        puerta_op = True
                    ElseIf ipp9.Text = "10" And l9 = "2" Then
                        puerta10 = "9"
                        puerta_op = True
                    ElseIf ipp10.Text = "10" And l10 = "2" Then
                        puerta10 = "10"
                        puerta_op = True
                    ElseIf ipp11.Text = "10" And l11 = "2" Then
                        puerta10 = "11"
                        puerta_op = True
                    ElseIf ipp12.Text = "10" And l12 = "2" Then
                        puerta10 = "12"
                        puerta_op = True
                    ElseIf ipp13.Text = "10" And l13 = "2" Then
                        puerta10 = "13"
                        puerta_op = True
                    ElseIf ipp14.Text = "10" And l14 = "2" Then
                        puerta10 = "14"
                        puerta_op = True
                    ElseIf ipp15.Text = "10" And l15 = "2" Then
                        puerta10 = "15"
                        puerta_op = True
                    ElseIf ipp1.Text = "10" And l1 = "0" Then
                        puerta10 = "1"
                        puerta_op = True
                    ElseIf ipp2.Text = "10" And l2 = "0" Then
                        puerta10 = "2"
                        puerta_op = True
                    ElseIf ipp3.Text = "10" And l3 = "0" Then
                        puerta10 = "3"
                        puerta_op = True
                    ElseIf ipp4.Text = "10" And l4 = "0" Then
                        puerta10 = "4"
                        puerta_op = True
                    ElseIf ipp5.Text = "10" And l5 = "0" Then
                        puerta10 = "5"
                        puerta_op = True
                    ElseIf ipp6.Text = "10" And l6 = "0" Then
                        puerta10 = "6"
                        puerta_op = True
                    ElseIf ipp7.Text = "10" And l7 = "0" Then
                        puerta10 = "7"
                        puerta_op = True
                    ElseIf ipp8.Text = "10" And l8 = "0" Then
                        puerta10 = "8"
                        puerta_op = True
                    ElseIf ipp9.Text = "10" And l9 = "0" Then
                        puerta10 = "9"
                        puerta_op = True
                    ElseIf ipp10.Text = "10" And l10 = "0" Then
                        puerta10 = "10"
                        puerta_op = True
                    ElseIf ipp11.Text = "10" And l11 = "0" Then
                        puerta10 = "11"
                        puerta_op = True
                    ElseIf ipp12.Text = "10" And l12 = "0" Then
                        puerta10 = "12"
                        puerta_op = True
                    ElseIf ipp13.Text = "10" And l13 = "0" Then
                        puerta10 = "13"
                        puerta_op = True
                    ElseIf ipp14.Text = "10" And l14 = "0" Then
                        puerta10 = "14"
                        puerta_op = True
                    ElseIf ipp15.Text = "10" And l15 = "0" Then
                        puerta10 = "15"
                        puerta_op = True
                    End If

                ' Same two-pass search, matching slot "3" first, then "0".
                Case "*"

                    If ipp1.Text = "10" And l1 = "3" Then
                        puerta10 = "1"
                        puerta_op = True
                    ElseIf ipp2.Text = "10" And l2 = "3" Then
                        puerta10 = "2"
                        puerta_op = True
                    ElseIf ipp3.Text = "10" And l3 = "3" Then
                        puerta10 = "3"
                        puerta_op = True
                    ElseIf ipp4.Text = "10" And l4 = "3" Then
                        puerta10 = "4"
                        puerta_op = True
                    ElseIf ipp5.Text = "10" And l5 = "3" Then
                        puerta10 = "5"
                        puerta_op = True
                    ElseIf ipp6.Text = "10" And l6 = "3" Then
                        puerta10 = "6"
                        puerta_op = True
                    ElseIf ipp7.Text = "10" And l7 = "3" Then
                        puerta10 = "7"
                        puerta_op = True
                    ElseIf ipp8.Text = "10" And l8 = "3" Then
                        puerta10 = "8"
                        puerta_op = True
                    ElseIf ipp9.Text = "10" And l9 = "3" Then
                        puerta10 = "9"
                        puerta_op = True
                    ElseIf ipp10.Text = "10" And l10 = "3" Then
                        puerta10 = "10"
                        puerta_op = True
                    ElseIf ipp11.Text = "10" And l11 = "3" Then
                        puerta10 = "11"
                        puerta_op = True
                    ElseIf ipp12.Text = "10" And l12 = "3" Then
                        puerta10 = "12"
                        puerta_op = True
                    ElseIf ipp13.Text = "10" And l13 = "3" Then
                        puerta10 = "13"
                        puerta_op = True
                    ElseIf ipp14.Text = "10" And l14 = "3" Then
                        puerta10 = "14"
                        puerta_op = True
                    ElseIf ipp15.Text = "10" And l15 = "3" Then
                        puerta10 = "15"
                        puerta_op = True
                    ElseIf ipp1.Text = "10" And l1 = "0" Then
                        puerta10 = "1"
                        puerta_op = True
                    ElseIf ipp2.Text = "10" And l2 = "0" Then
                        puerta10 = "2"
                        puerta_op = True
                    ElseIf ipp3.Text = "10" And l3 = "0" Then
                        puerta10 = "3"
                        puerta_op = True
                    ElseIf ipp4.Text = "10" And l4 = "0" Then
                        puerta10 = "4"
                        puerta_op = True
                    ElseIf ipp5.Text = "10" And l5 = "0" Then
                        puerta10 = "5"
                        puerta_op = True
                    ElseIf ipp6.Text = "10" And l6 = "0" Then
                        puerta10 = "6"
                        puerta_op = True
                    ElseIf ipp7.Text = "10" And l7 = "0" Then
                        puerta10 = "7"
                        puerta_op = True
                    ElseIf ipp8.Text = "10" And l8 = "0" Then
                        puerta10 = "8"
                        puerta_op = True
                    ElseIf ipp9.Text = "10" And l9 = "0" Then
                        puerta10 = "9"
                        puerta_op = True
                    ElseIf ipp10.Text = "10" And l10 = "0" Then
                        puerta10 = "10"
                        puerta_op = True
                    ElseIf ipp11.Text = "10" And l11 = "0" Then
                        puerta10 = "11"
                        puerta_op = True
                    ElseIf ipp12.Text = "10" And l12 = "0" Then
                        puerta10 = "12"
                        puerta_op = True
                    ElseIf ipp13.Text = "10" And l13 = "0" Then
                        puerta10 = "13"
                        puerta_op = True
                    ElseIf ipp14.Text = "10" And l14 = "0" Then
                        puerta10 = "14"
                        puerta_op = True
                    ElseIf ipp15.Text = "10" And l15 = "0" Then
                        puerta10 = "15"
                        puerta_op = True
                    End If

                ' Same two-pass search, matching slot "4" first, then "0".
                Case "#"
                    If ipp1.Text = "10" And l1 = "4" Then
                        puerta10 = "1"
                        puerta_op = True
                    ElseIf ipp2.Text = "10" And l2 = "4" Then
                        puerta10 = "2"
                        puerta_op = True
                    ElseIf ipp3.Text = "10" And l3 = "4" Then
                        puerta10 = "3"
                        puerta_op = True
                    ElseIf ipp4.Text = "10" And l4 = "4" Then
                        puerta10 = "4"
                        puerta_op = True
                    ElseIf ipp5.Text = "10" And l5 = "4" Then
                        puerta10 = "5"
                        puerta_op = True
                    ElseIf ipp6.Text = "10" And l6 = "4" Then
                        puerta10 = "6"
                        puerta_op = True
                    ElseIf ipp7.Text = "10" And l7 = "4" Then
                        puerta10 = "7"
                        puerta_op = True
                    ElseIf ipp8.Text = "10" And l8 = "4" Then
                        puerta10 = "8"
                        puerta_op = True
                    ElseIf ipp9.Text = "10" And l9 = "4" Then
                        puerta10 = "9"
                        puerta_op = True
                    ElseIf ipp10.Text = "10" And l10 = "4" Then
                        puerta10 = "10"
                        puerta_op = True
                    ElseIf ipp11.Text = "10" And l11 = "4" Then
                        puerta10 = "11"
                        puerta_op = True
                    ElseIf ipp12.Text = "10" And l12 = "4" Then
                        puerta10 = "12"
                        puerta_op = True
                    ElseIf ipp13.Text = "10" And l13 = "4" Then
                        puerta10 = "13"
                        puerta_op = True
                    ElseIf ipp14.Text = "10" And l14 = "4" Then
                        puerta10 = "14"
                        puerta_op = True
                    ElseIf ipp15.Text = "10" And l15 = "4" Then
                        puerta10 = "15"
                        puerta_op = True
                    ElseIf ipp1.Text = "10" And l1 = "0" Then
                        puerta10 = "1"
                        puerta_op = True
                    ElseIf ipp2.Text = "10" And l2 = "0" Then
                        puerta10 = "2"
                        puerta_op = True
                    ElseIf ipp3.Text = "10" And l3 = "0" Then
                        puerta10 = "3"
                        puerta_op = True
                    ElseIf ipp4.Text = "10" And l4 = "0" Then
                        puerta10 = "4"
                        puerta_op = True
                    ElseIf ipp5.Text = "10" And l5 = "0" Then
                        puerta10 = "5"
                        puerta_op = True
                    ElseIf ipp6.Text = "10" And l6 = "0" Then
                        puerta10 = "6"
                        puerta_op = True
                    ElseIf ipp7.Text = "10" And l7 = "0" Then
                        puerta10 = "7"
                        puerta_op = True
                    ElseIf ipp8.Text = "10" And l8 = "0" Then
                        puerta10 = "8"
                        puerta_op = True
                    ElseIf ipp9.Text = "10" And l9 = "0" Then
                        puerta10 = "9"
                        puerta_op = True
                    ElseIf ipp10.Text = "10" And l10 = "0" Then
                        puerta10 = "10"
                        puerta_op = True
                    ElseIf ipp11.Text = "10" And l11 = "0" Then
                        puerta10 = "11"
                        puerta_op = True
                    ElseIf ipp12.Text = "10" And l12 = "0" Then
                        puerta10 = "12"
                        puerta_op = True
                    ElseIf ipp13.Text = "10" And l13 = "0" Then
                        puerta10 = "13"
                        puerta_op = True
                    ElseIf ipp14.Text = "10" And l14 = "0" Then
                        puerta10 = "14"
                        puerta_op = True
                    ElseIf ipp15.Text = "10" And l15 = "0" Then
                        puerta10 = "15"
                        puerta_op = True
                    End If

            End Select

        Else
            ' Logged with level "0" on every frame while reader control is off.
            insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
        End If

        ' Only card numbers whose length after the reader marker (the whole frame when it has
        ' none) is not 10 are converted. The decimal digits become hex, and "0" is inserted after
        ' the marker, so "$12345678" becomes "$0BC614E". If Hex cannot convert the text, the
        ' exception is swallowed and Track keeps its raw value.
        If conv_hex_4.Text = "1" Then
            Try
                Dim pref_conv As String = ""
                ' These are the same four markers as in the Select above. The marker is set aside
                ' so that only the text after it is converted, and it is then put back in front.
                If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                    pref_conv = Mid(Track, 1, 1)
                End If
                ' A 10-character body is left as it is even when it is all digits, so
                ' "$0012345678" stays unchanged. A converted body such as the 7-character
                ' "0BC614E" is not 11 characters long, so the trimming step further down passes it
                ' through unchanged.
                If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                Else
                    Track = pref_conv + "0" + Hex(Mid(Track, Len(pref_conv) + 1))
                End If
            Catch ex As Exception
            End Try
        End If

        ' Holds the full frame length here, which is used to cut off the marker. It is then reset
        ' to the body length for the trimming step.
        Dim tamano_trama As Integer

        tamano_trama = Len(Track)
        Dim track1 As String

        ' Removes the marker. Mid from position 2 for Len-1 characters returns everything after
        ' the first character, so "$0BC614E" gives "0BC614E". A frame that is only a marker yields
        ' an empty string.
        If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
            track1 = Mid(Track, 2, tamano_trama - 1)
        Else
            track1 = Track
        End If
        ' Must now hold the body length. In mode "1" the last character is removed by taking Len-1
        ' characters, and the frame length, which is one longer when a marker was present, would
        ' keep all 11 characters.
        tamano_trama = Len(track1)


        ' Only an 11-character body is trimmed to 10; other lengths pass through. An empty mod_Es
        ' removes the first character, so "01234567890" becomes "1234567890". A value of "1"
        ' removes the last character, giving "0123456789". Any other mod_Es value leaves the body
        ' unchanged.
        If My.Settings.mod_Es = "" Then

            If Len(track1) = 11 Then
                track1 = Mid(track1, 2, tamano_trama - 1)
            End If


        ElseIf My.Settings.mod_Es = "1" Then
            If Len(track1) = 11 Then
                track1 = Mid(track1, 1, tamano_trama - 1)
            End If

        End If

        ' tt10.Text decides how many identification calls are made. In modes "1" and "2",
        ' num_menu_term_10 is set to "0,1,2" before the call. In the same modes, puerta10 falls
        ' back to "10" when no slot lookup matched.
        If tt10.Text = "1" Then
            num_menu_term_10 = "0,1,2"

            If puerta_op = False Then
                puerta10 = "10"
            End If
            UserIdentifytarjeta10(track1)
        ElseIf tt10.Text = "2" Then
            num_menu_term_10 = "0,1,2"
            ' Cleared before the first call; only its value after that call decides whether a
            ' second call follows.
            acc_10_ok = False
            If puerta_op = False Then
                puerta10 = "10"
            End If
            UserIdentifytarjeta10(track1)
            ' Second call with the same card text. num_menu_term_10 was "0,1,2" before the first
            ' call, so it reads "0" here only if something changed it during that call. In that
            ' case it becomes "0,2,1" for the second call; otherwise the current value is reused.
            If acc_10_ok = True Then
                If num_menu_term_10 = "0" Then
                    num_menu_term_10 = "0,2,1"
                End If
                UserIdentifytarjeta10(track1)
            End If
        Else

            ' Any other tt10 value makes a single call. num_menu_term_10 is left as it stands
            ' unless it is "0", and puerta10 gets no default, so a frame with no slot match uses
            ' whatever door was last stored.
            If num_menu_term_10 = "0" Then
                num_menu_term_10 = "0,2,1"
            End If
            UserIdentifytarjeta10(track1)
        End If

    End Sub


End Class
