' Handles card frames from the reader control for terminal 14. It logs each frame, may pick the
' door slot that terminal 14 reports, cleans up the card number, and passes it to
' UserIdentifytarjeta14 once or twice. The raw Track goes through four steps in order: a lookup of
' the reader prefix against the ipp1..ipp15 text boxes and the l1..l15 values, an optional hex
' rewrite switched on by conv_hex_4, removal of the prefix, and an 11-to-10 trim chosen by
' My.Settings.mod_Es. Only the card number is passed as an argument. The door and the menu string
' go into the form fields puerta14 and num_menu_term_14 before each call, next to timeout_t14 and
' acc_14_ok, which other code of the form also uses.
Imports System.DirectoryServices
Imports System.Management
Imports MySql.Data.MySqlClient
Imports System.Web

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once for each frame raised by KBIOMAXctl14.OnTrack. The door lookup reads the first
    ''' character of the frame as received. The hex rewrite later keeps that prefix character, so
    ''' the lookup and the card-number steps see the same leading symbol even when conv_hex_4 is on.
    ''' </summary>
    Private Sub KBIOMAXctl14_OnTrack(Track As String) Handles KBIOMAXctl14.OnTrack

        ' Reset at the start of every frame, before any other step. This happens even for frames
        ' that later match no door or carry no usable number.
        timeout_t14 = 0
        ' Logs the raw frame at level "1", before the prefix is stripped or the number rewritten,
        ' so the log shows exactly what the reader sent.
        insertar_notificacion("Terminal 14 Recibio trama OnTrack: " + Track, "1")

        ' Not given a value here, so it starts False. It stays False when control_lectores is off,
        ' when the prefix is not one of the four handled characters, or when no slot matches, and
        ' the tt14 step below depends on that.
        Dim puerta_encontrada As Boolean
        Dim cod_lector As String

        ' The door lookup runs only while control_lectores is True. Otherwise puerta14 is left to
        ' the tt14 step further down.
        If control_lectores = True Then
            ' Appending the Boolean to the message writes its text form, so this log line ends in
            ' "True".
            insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")
            ' For an empty Track, Mid returns an empty string, no Case below matches, and
            ' puerta_encontrada stays False.
            cod_lector = Mid(Track, 1, 1)

            insertar_notificacion("Terminal 14 Recibio trama OnTrack Lector : " + cod_lector, "0")

            ' Each prefix looks for its own l value: "$" for "1", "&" for "2", "*" for "3" and "#"
            ' for "4". Any other character matches nothing, so puerta_encontrada stays False and puerta14 is not
            ' changed here.
            Select Case cod_lector
                ' Two passes over the fifteen slots, from slot 1 to slot 15, with the first match
                ' winning. A slot counts only if its ipp text box holds "14". The first pass wants
                ' l equal to "1", and the second pass falls back to l equal to "0".
                Case "$"

                    ' Example: ipp4.Text = "14" with l4 = "1", and ipp9.Text = "14" with l9 = "1".
                    ' The chain stops at slot 4, so puerta14 becomes "4" and slot 9 is never
                    ' looked at.
                    If ipp1.Text = "14" And l1 = "1" Then

                        puerta14 = "1"
                        puerta_encontrada = True

                    ElseIf ipp2.Text = "14" And l2 = "1" Then

                        puerta14 = "2"
                        puerta_encontrada = True

                    ElseIf ipp3.Text = "14" And l3 = "1" Then

                        puerta14 = "3"
                        puerta_encontrada = True

                    ElseIf ipp4.Text = "14" And l4 = "1" Then

                        puerta14 = "4"
                        puerta_encontrada = True

                    ElseIf ipp5.Text = "14" And l5 = "1" Then

                        puerta14 = "5"
                        puerta_encontrada = True

                    ElseIf ipp6.Text = "14" And l6 = "1" Then

                        puerta14 = "6"
                        puerta_encontrada = True

                    ElseIf ipp7.Text = "14" And l7 = "1" Then

                        puerta14 = "7"
                        puerta_encontrada = True

                    ElseIf ipp8.Text = "14" And l8 = "1" Then

                        puerta14 = "8"
                        puerta_encontrada = True

                    ElseIf ipp9.Text = "14" And l9 = "1" Then

                        puerta14 = "9"
                        puerta_encontrada = True

                    ElseIf ipp10.Text = "14" And l10 = "1" Then

                        puerta14 = "10"
                        puerta_encontrada = True

                    ElseIf ipp11.Text = "14" And l11 = "1" Then

                        puerta14 = "11"
                        puerta_encontrada = True

                    ElseIf ipp12.Text = "14" And l12 = "1" Then

                        puerta14 = "12"
                        puerta_encontrada = True

                    ElseIf ipp13.Text = "14" And l13 = "1" Then

                        puerta14 = "13"
                        puerta_encontrada = True

                    ElseIf ipp14.Text = "14" And l14 = "1" Then

                        puerta14 = "14"
                        puerta_encontrada = True

                    ElseIf ipp15.Text = "14" And l15 = "1" Then

                        puerta14 = "15"
                        puerta_encontrada = True

                        '/**************************//
                    ElseIf ipp1.Text = "14" And l1 = "0" Then

                        ' Reached only when no slot tied to terminal 14 has l = "1". Example:
                        ' ipp3.Text = "14" with l3 = "0", and no slot with l = "1". Then puerta14
                        ' becomes "3".
                        puerta14 = "1"
                        puerta_encontrada = True

                    ElseIf ipp2.Text = "14" And l2 = "0" Then

                        puerta14 = "2"
                        puerta_encontrada = True

                    ElseIf ipp3.Text = "14" And l3 = "0" Then

                        puerta14 = "3"
                        puerta_encontrada = True

                    ElseIf ipp4.Text = "14" And l4 = "0" Then

                        puerta14 = "4"
                        puerta_encontrada = True

                    ElseIf ipp5.Text = "14" And l5 = "0" Then

                        puerta14 = "5"
                        puerta_encontrada = True

                    ElseIf ipp6.Text = "14" And l6 = "0" Then

                        puerta14 = "6"
                        puerta_encontrada = True

                    ElseIf ipp7.Text = "14" And l7 = "0" Then

                        puerta14 = "7"
                        puerta_encontrada = True

                    ElseIf ipp8.Text = "14" And l8 = "0" Then

                        puerta14 = "8"
                        puerta_encontrada = True

                    ElseIf ipp9.Text = "14" And l9 = "0" Then

                        puerta14 = "9"
                        puerta_encontrada = True

                    ElseIf ipp10.Text = "14" And l10 = "0" Then

                        puerta14 = "10"
                        puerta_encontrada = True

                    ElseIf ipp11.Text = "14" And l11 = "0" Then

                        puerta14 = "11"
                        puerta_encontrada = True

                    ElseIf ipp12.Text = "14" And l12 = "0" Then

                        puerta14 = "12"
                        puerta_encontrada = True

                    ElseIf ipp13.Text = "14" And l13 = "0" Then

                        puerta14 = "13"
                        puerta_encontrada = True

                    ElseIf ipp14.Text = "14" And l14 = "0" Then

                        puerta14 = "14"
                        puerta_encontrada = True

                    ElseIf ipp15.Text = "14" And l15 = "0" Then

                        puerta14 = "15"
                        puerta_encontrada = True

                    End If

                ' Same two-pass scan as "$", but the first pass wants l = "2". Slots whose l is
                ' "0" are used only when no terminal-14 slot has l = "2".
                Case "&"

                    ' A slot with l = "1" or "3" is skipped by both passes under this prefix.
                    ' Example: ipp2.Text = "14" with l2 = "1" gives no match here.
                    If ipp1.Text = "14" And l1 = "2" Then

                        puerta14 = "1"
                        puerta_encontrada = True

                    ElseIf ipp2.Text = "14" And l2 = "2" Then

                        puerta14 = "2"
                        puerta_encontrada = True

                    ElseIf ipp3.Text = "14" And l3 = "2" Then

                        puerta14 = "3"
                        puerta_encontrada = True

                    ElseIf ipp4.Text = "14" And l4 = "2" Then

                        puerta14 = "4"
                        puerta_encontrada = True

                    ElseIf ipp5.Text = "14" And l5 = "2" Then

                        puerta14 = "5"
                        puerta_encontrada = True

                    ElseIf ipp6.Text = "14" And l6 = "2" Then

                        puerta14 = "6"
                        puerta_encontrada = True

                    ElseIf ipp7.Text = "14" And l7 = "2" Then

                        puerta14 = "7"
                        puerta_encontrada = True

                    ElseIf ipp8.Text = "14" And l8 = "2" Then

                        puerta14 = "8"
                        puerta_encontrada = True

                    ElseIf ipp9.Text = "14" And l9 = "2" Then

                        puerta14 = "9"
                        puerta_encontrada = True

                    ElseIf ipp10.Text = "14" And l10 = "2" Then

                        puerta14 = "10"
                        puerta_encontrada = True

                    ElseIf ipp11.Text = "14" And l11 = "2" Then

                        puerta14 = "11"
                        puerta_encontrada = True

                    ElseIf ipp12.Text = "14" And l12 = "2" Then

                        puerta14 = "12"
                        puerta_encontrada = True

                    ElseIf ipp13.Text = "14" And l13 = "2" Then

                        puerta14 = "13"
                        puerta_encontrada = True

                    ElseIf ipp14.Text = "14" And l14 = "2" Then

                        puerta14 = "14"
                        puerta_encontrada = True

                    ElseIf ipp15.Text = "14" And l15 = "2" Then

                        puerta14 = "15"
                        puerta_encontrada = True

                        '/**************************//

                    ElseIf ipp1.Text = "14" And l1 = "0" Then

                        ' The fallback starts with slot 1. The remaining slots sit in a nested If
                        ' under Else, but the order and the result are the same as one long ElseIf
                        ' chain.
                        puerta14 = "1"
                        puerta_encontrada = True

                    Else

                        ' Runs only when slot 1 failed both the l = "2" test and the l = "0" test.
                        ' It scans slots 2 to 15 in order for l = "0".
                        If ipp2.Text = "14" And l2 = "0" Then
                            puerta14 = "2"
                            puerta_encontrada = True

                        ElseIf ipp3.Text = "14" And l3 = "0" Then

                            puerta14 = "3"
                            puerta_encontrada = True

                        ElseIf ipp4.Text = "14" And l4 = "0" Then

                            puerta14 = "4"
                            puerta_encontrada = True

                        ElseIf ipp5.Text = "14" And l5 = "0" Then

                            puerta14 = "5"
                            puerta_encontrada = True

                        ElseIf ipp6.Text = "14" And l6 = "0" Then

                            puerta14 = "6"
                            puerta_encontrada = True

                        ElseIf ipp7.Text = "14" And l7 = "0" Then

                            puerta14 = "7"
                            puerta_encontrada = True

                        ElseIf ipp8.Text = "14" And l8 = "0" Then

                            puerta14 = "8"
                            puerta_encontrada = True

                        ElseIf ipp9.Text = "14" And l9 = "0" Then

                            puerta14 = "9"
                            puerta_encontrada = True

                        ElseIf ipp10.Text = "14" And l10 = "0" Then

                            puerta14 = "10"
                            puerta_encontrada = True

                        ElseIf ipp11.Text = "14" And l11 = "0" Then

                            puerta14 = "11"
                            puerta_encontrada = True

                        ElseIf ipp12.Text = "14" And l12 = "0" Then

                            puerta14 = "12"
                            puerta_encontrada = True

                        ElseIf ipp13.Text = "14" And l13 = "0" Then

                            puerta14 = "13"
                            puerta_encontrada = True

                        ElseIf ipp14.Text = "14" And l14 = "0" Then

                            puerta14 = "14"
                            puerta_encontrada = True

                        ElseIf ipp15.Text = "14" And l15 = "0" Then

                            puerta14 = "15"
                            puerta_encontrada = True

                        End If

                    End If

                ' Same two-pass pattern, with "3" as the wanted l value in the first pass.
                Case "*"

                    ' Example: ipp6.Text = "14" with l6 = "3", and ipp1.Text = "14" with l1 = "0".
                    ' The first pass finds slot 6, so puerta14 is "6" even though slot 1 comes
                    ' earlier, because the "0" fallback is tried only after all fifteen "3" tests
                    ' fail.
                    If ipp1.Text = "14" And l1 = "3" Then

                        puerta14 = "1"
                        puerta_encontrada = True

                    ElseIf ipp2.Text = "14" And l2 = "3" Then

                        puerta14 = "2"
                        puerta_encontrada = True

                    ElseIf ipp3.Text = "14" And l3 = "3" Then

                        puerta14 = "3"
                        puerta_encontrada = True

                    ElseIf ipp4.Text = "14" And l4 = "3" Then

                        puerta14 = "4"
                        puerta_encontrada = True

                    ElseIf ipp5.Text = "14" And l5 = "3" Then

                        puerta14 = "5"
                        puerta_encontrada = True

                    ElseIf ipp6.Text = "14" And l6 = "3" Then

                        puerta14 = "6"
                        puerta_encontrada = True

                    ElseIf ipp7.Text = "14" And l7 = "3" Then

                        puerta14 = "7"
                        puerta_encontrada = True

                    ElseIf ipp8.Text = "14" And l8 = "3" Then

                        puerta14 = "8"
                        puerta_encontrada = True

                    ElseIf ipp9.Text = "14" And l9 = "3" Then

                        puerta14 = "9"
                        puerta_encontrada = True

                    ElseIf ipp10.Text = "14" And l10 = "3" Then

                        puerta14 = "10"
                        puerta_encontrada = True

                    ElseIf ipp11.Text = "14" And l11 = "3" Then

                        puerta14 = "11"
                        puerta_encontrada = True

                    ElseIf ipp12.Text = "14" And l12 = "3" Then

                        puerta14 = "12"
                        puerta_encontrada = True

                    ElseIf ipp13.Text = "14" And l13 = "3" Then

                        puerta14 = "13"
                        puerta_encontrada = True

                    ElseIf ipp14.Text = "14" And l14 = "3" Then

                        puerta14 = "14"
                        puerta_encontrada = True

                    ElseIf ipp15.Text = "14" And l15 = "3" Then

                        puerta14 = "15"
                        puerta_encontrada = True

                        '/***************************************//
                    ElseIf ipp1.Text = "14" And l1 = "0" Then

                        ' The "0" fallback for prefix "*". It runs only when none of the fifteen
                        ' slots tied to terminal 14 has l = "3".
                        puerta14 = "1"
                        puerta_encontrada = True

                    ElseIf ipp2.Text = "14" And l2 = "0" Then

                        puerta14 = "2"
                        puerta_encontrada = True

                    ElseIf ipp3.Text = "14" And l3 = "0" Then

                        puerta14 = "3"
                        puerta_encontrada = True

                    ElseIf ipp4.Text = "14" And l4 = "0" Then

                        puerta14 = "4"
                        puerta_encontrada = True

                    ElseIf ipp5.Text = "14" And l5 = "0" Then

                        puerta14 = "5"
                        puerta_encontrada = True

                    ElseIf ipp6.Text = "14" And l6 = "0" Then

                        puerta14 = "6"
                        puerta_encontrada = True

                    ElseIf ipp7.Text = "14" And l7 = "0" Then

                        puerta14 = "7"
                        puerta_encontrada = True

                    ElseIf ipp8.Text = "14" And l8 = "0" Then

                        puerta14 = "8"
                        puerta_encontrada = True

                    ElseIf ipp9.Text = "14" And l9 = "0" Then

                        puerta14 = "9"
                        puerta_encontrada = True

                    ElseIf ipp10.Text = "14" And l10 = "0" Then

                        puerta14 = "10"
                        puerta_encontrada = True

                    ElseIf ipp11.Text = "14" And l11 = "0" Then

                        puerta14 = "11"
                        puerta_encontrada = True

                    ElseIf ipp12.Text = "14" And l12 = "0" Then

                        puerta14 = "12"
                        puerta_encontrada = True

                    ElseIf ipp13.Text = "14" And l13 = "0" Then

                        puerta14 = "13"
                        puerta_encontrada = True

                    ElseIf ipp14.Text = "14" And l14 = "0" Then

                        puerta14 = "14"
                        puerta_encontrada = True

                    ElseIf ipp15.Text = "14" And l15 = "0" Then

                        puerta14 = "15"
                        puerta_encontrada = True

                    End If

                ' Same two-pass pattern, with "4" as the wanted l value in the first pass.
                Case "#"

                    If ipp1.Text = "14" And l1 = "4" Then

                        puerta14 = "1"
                        puerta_encontrada = True

                    ElseIf ipp2.Text = "14" And l2 = "4" Then

                        puerta14 = "2"
                        puerta_encontrada = True

                    ElseIf ipp3.Text = "14" And l3 = "4" Then

                        puerta14 = "3"
                        puerta_encontrada = True

                    ElseIf ipp4.Text = "14" And l4 = "4" Then

                        puerta14 = "4"
                        puerta_encontrada = True

                    ElseIf ipp5.Text = "14" And l5 = "4" Then

                        puerta14 = "5"
                        puerta_encontrada = True

                    ElseIf ipp6.Text = "14" And l6 = "4" Then

                        puerta14 = "6"
                        puerta_encontrada = True

                    ElseIf ipp7.Text = "14" And l7 = "4" Then

                        puerta14 = "7"
                        puerta_encontrada = True

                    ElseIf ipp8.Text = "14" And l8 = "4" Then

                        puerta14 = "8"
                        puerta_encontrada = True

                    ElseIf ipp9.Text = "14" And l9 = "4" Then

                        puerta14 = "9"
                        puerta_encontrada = True

                    ElseIf ipp10.Text = "14" And l10 = "4" Then

                        puerta14 = "10"
                        puerta_encontrada = True

                    ElseIf ipp11.Text = "14" And l11 = "4" Then

                        puerta14 = "11"
                        puerta_encontrada = True

                    ElseIf ipp12.Text = "14" And l12 = "4" Then

                        puerta14 = "12"
                        puerta_encontrada = True

                    ElseIf ipp13.Text = "14" And l13 = "4" Then

                        puerta14 = "13"
                        puerta_encontrada = True

                    ElseIf ipp14.Text = "14" And l14 = "4" Then

                        puerta14 = "14"
                        puerta_encontrada = True

                    ElseIf ipp15.Text = "14" And l15 = "4" Then

                        puerta14 = "15"
                        puerta_encontrada = True

                        '/**************************************************************************//
                    ElseIf ipp1.Text = "14" And l1 = "0" Then

                        ' The "0" fallback for prefix "#". It runs only when no terminal-14 slot
                        ' has l = "4". If this pass also fails, puerta14 keeps its earlier value
                        ' and puerta_encontrada stays False.
                        puerta14 = "1"
                        puerta_encontrada = True

                    ElseIf ipp2.Text = "14" And l2 = "0" Then

                        puerta14 = "2"
                        puerta_encontrada = True

                    ElseIf ipp3.Text = "14" And l3 = "0" Then

                        puerta14 = "3"
                        puerta_encontrada = True

                    ElseIf ipp4.Text = "14" And l4 = "0" Then

                        puerta14 = "4"
                        puerta_encontrada = True

                    ElseIf ipp5.Text = "14" And l5 = "0" Then

                        puerta14 = "5"
                        puerta_encontrada = True

                    ElseIf ipp6.Text = "14" And l6 = "0" Then

                        puerta14 = "6"
                        puerta_encontrada = True

                    ElseIf ipp7.Text = "14" And l7 = "0" Then

                        puerta14 = "7"
                        puerta_encontrada = True

                    ElseIf ipp8.Text = "14" And l8 = "0" Then

                        puerta14 = "8"
                        puerta_encontrada = True

                    ElseIf ipp9.Text = "14" And l9 = "0" Then

                        puerta14 = "9"
                        puerta_encontrada = True

                    ElseIf ipp10.Text = "14" And l10 = "0" Then

                        puerta14 = "10"
                        puerta_encontrada = True

                    ElseIf ipp11.Text = "14" And l11 = "0" Then

                        puerta14 = "11"
                        puerta_encontrada = True

                    ElseIf ipp12.Text = "14" And l12 = "0" Then

                        puerta14 = "12"
                        puerta_encontrada = True

                    ElseIf ipp13.Text = "14" And l13 = "0" Then

                        puerta14 = "13"
                        puerta_encontrada = True

                    ElseIf ipp14.Text = "14" And l14 = "0" Then

                        puerta14 = "14"
                        puerta_encontrada = True

                    ElseIf ipp15.Text = "14" And l15 = "0" Then

                        puerta14 = "15"
                        puerta_encontrada = True

                    End If

            End Select

        Else

            ' With the lookup switched off, puerta_encontrada is still False at this point, so
            ' tt14 values "1" and "2" will set puerta14 to "14" below.
            insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")

        End If

        ' The hex rewrite runs only when the conv_hex_4 text box holds exactly "1". Otherwise
        ' Track goes on unchanged.
        If conv_hex_4.Text = "1" Then

            ' Any exception in this block, such as a number that cannot be read as numeric, is
            ' swallowed. Track then keeps the value it had and the rest of the handler carries on
            ' with it.
            Try

                ' A 10-character number after the reader prefix (the whole frame when it has none) is
                ' kept exactly as read.
                Dim pref_conv As String = ""
                ' Uses the same four prefix characters as the door lookup. With no prefix,
                ' pref_conv stays empty and the whole frame is treated as the number.
                If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                    pref_conv = Mid(Track, 1, 1)
                End If
                If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                Else
                    ' Any other length is rewritten as the prefix, then "0", then the number in
                    ' hex. For example, "$1234567" becomes "$012D687", since 1234567 is 12D687 in hex.
                    Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))

                End If

            Catch ex As Exception

            End Try

        End If

        ' Measured after the optional rewrite, so it is the length of the frame that will actually
        ' be split.
        Dim largo As Integer = Len(Track)

        Dim numero_tarjeta As String

        ' Example: "$0012D687" becomes "0012D687". A frame without one of the four prefix
        ' characters is used whole.
        If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
            ' When Track is empty, this branch is not taken and numero_tarjeta becomes the empty string.
            numero_tarjeta = Mid(Track, 2, largo - 1)
        Else
            numero_tarjeta = Track
        End If

        ' The length is measured again because numero_tarjeta is one character shorter than Track once the
        ' prefix is removed.
        largo = Len(numero_tarjeta)

        ' Only 11-character numbers are trimmed to 10, and the setting decides which end is
        ' dropped. Any other length, or any mod_Es value other than "" and "1", leaves numero_tarjeta as it
        ' is.
        If My.Settings.mod_Es = "" Then

            ' With mod_Es empty, an 11-character number loses its first character. For example,
            ' "12345678901" becomes "2345678901".
            If Len(numero_tarjeta) = 11 Then

                numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
            End If

        ElseIf My.Settings.mod_Es = "1" Then

            ' With mod_Es = "1", an 11-character number loses its last character instead. For
            ' example, "12345678901" becomes "1234567890".
            If Len(numero_tarjeta) = 11 Then

                numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)

            End If

        End If

        ' tt14 sets how many identification calls are made and how the door and menu fields are
        ' prepared. "1" makes one call, "2" may make two calls, and any other value makes one call
        ' without a default door.
        If tt14.Text = "1" Then

            ' Before the call, the menu string is set to "0,1,2", whatever it held before.
            num_menu_term_14 = "0,1,2"

            If puerta_encontrada = False Then

                ' When no door was found, puerta14 becomes "14". This covers a disabled lookup, an
                ' unknown prefix, and a search with no match.
                puerta14 = "14"

            End If

            ' Only the card number is passed. The door and menu values reach the call through the
            ' form fields set just above.
            UserIdentifytarjeta14(numero_tarjeta)

        ElseIf tt14.Text = "2" Then

            ' Set to "0,1,2" before the first call, as in mode "1".
            num_menu_term_14 = "0,1,2"
            ' Cleared before the first call. Because of this, a True value afterwards can only
            ' come from something that happened during that call.
            acc_14_ok = False

            If puerta_encontrada = False Then

                puerta14 = "14"

            End If
            ' First of up to two calls with the same card number and door.
            UserIdentifytarjeta14(numero_tarjeta)
            ' The second call happens only if acc_14_ok became True during the first call. When it
            ' stays False, mode "2" makes just one call.
            If acc_14_ok = True Then
                ' num_menu_term_14 was "0,1,2" before the first call. It can equal "0" here only
                ' if the first call changed it, and only then is it switched to "0,2,1".
                If num_menu_term_14 = "0" Then
                    num_menu_term_14 = "0,2,1"
                End If

                ' The second call uses the same numero_tarjeta and puerta14 as the first.
                UserIdentifytarjeta14(numero_tarjeta)
            End If
        Else

            ' In any other tt14 mode, the menu string keeps its earlier value unless that value is
            ' exactly "0". Then it becomes "0,2,1".
            If num_menu_term_14 = "0" Then

                num_menu_term_14 = "0,2,1"

            End If

            ' No "14" default for the door in this branch. If no slot matched, puerta14 keeps
            ' whatever value it held before this frame.
            UserIdentifytarjeta14(numero_tarjeta)

        End If

    End Sub

End Class
