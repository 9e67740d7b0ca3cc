' Handles card frames that the KBIOMAXctl13 control raises for terminal 13: it picks the door the
' frame belongs to, normalises the card number and passes it to UserIdentifytarjeta13. The frame's
' first character, when it is one of $, &, * or #, selects a reader code from 1 to 4. That code is
' matched against the form's ipp1 to ipp15 text boxes and l1 to l15 values to set the shared field
' puerta13. An optional step then rewrites the number in hex, the prefix is removed, and an
' 11-character number is cut to 10 according to My.Settings.mod_Es. The tt13 text box decides how
' the shared fields num_menu_term_13 and acc_13_ok are prepared and whether UserIdentifytarjeta13
' is called once or twice.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.DirectoryServices
Imports NITGEN.SDK.NBioBSP

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per OnTrack event. Track is passed ByVal, so the rewrites below change only this
    ''' method's copy of the frame, never the caller's value.
    ''' </summary>
    Private Sub KBIOMAXctl13_OnTrack(ByVal Track As String) Handles KBIOMAXctl13.OnTrack

        ' timeout_t13 is zeroed before anything else, on every frame received, whatever the frame
        ' contains and whatever path the rest of the method takes.
        timeout_t13 = 0

        ' The frame is logged exactly as it arrived, before any hex conversion or prefix removal,
        ' so the notification shows the raw reader output.
        insertar_notificacion("Terminal 1 Recibio trama OnTrack: " & Track, "1")

        ' puer_asig is local and starts False on every event. It records whether the door search
        ' below found a slot, so the default door "13" is applied later only when no slot matched.
        Dim puer_asig As Boolean

        ' The door search happens only when control_lectores is True. With it off, puerta13 is not
        ' touched here and is set later only in tt13 modes "1" and "2".
        If control_lectores = True Then
            insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")
            Dim ent_puerta_lec As String
            ' Mid with start 1 and length 1 gives an empty string for an empty frame, which
            ' matches no prefix and skips the door search.
            ent_puerta_lec = Mid(Track, 1, 1)
            insertar_notificacion("Terminal 13 Recibio trama OnTrack Lector : " & ent_puerta_lec, "0")
            ' Each prefix selects one reader code: $ is 1, & is 2, * is 3 and # is 4. A frame with
            ' any other first character leaves puerta13 and puer_asig unchanged.
            If ent_puerta_lec = "$" Or ent_puerta_lec = "&" Or ent_puerta_lec = "*" Or ent_puerta_lec = "#" Then
                Select Case ent_puerta_lec
                    Case "$"
                        ' The ElseIf chain scans ipp1 to ipp15 in two passes. It first looks for a
                        ' slot whose text is "13" and whose l value equals this reader's code,
                        ' then for a slot with text "13" and l value "0". The lowest-numbered slot
                        ' wins within a pass, and any specific match beats every "0" slot.
                        ' Example: with ipp4="13", l4="0" and ipp9="13", l9="1", a "$" frame sets
                        ' puerta13 to "9", not "4".
                        If ipp1.Text = "13" And l1 = "1" Then
                            puerta13 = "1"
                            puer_asig = True
                        ElseIf ipp2.Text = "13" And l2 = "1" Then
                            puerta13 = "2"
                            puer_asig = True
                        ElseIf ipp3.Text = "13" And l3 = "1" Then
                            puerta13 = "3"
                            puer_asig = True
                        ElseIf ipp4.Text = "13" And l4 = "1" Then
                            puerta13 = "4"
                            puer_asig = True
                        ElseIf ipp5.Text = "13" And l5 = "1" Then
                            puerta13 = "5"
                            puer_asig = True
                        ElseIf ipp6.Text = "13" And l6 = "1" Then
                            puerta13 = "6"
                            puer_asig = True
                        ElseIf ipp7.Text = "13" And l7 = "1" Then
                            puerta13 = "7"
                            puer_asig = True
                        ElseIf ipp8.Text = "13" And l8 = "1" Then
                            puerta13 = "8"
                            puer_asig = True
                        ElseIf ipp9.Text = "13" And l9 = "1" Then
                            puerta13 = "9"
                            puer_asig = True
                        ElseIf ipp10.Text = "13" And l10 = "1" Then
                            puerta13 = "10"
                            puer_asig = True
                        ElseIf ipp11.Text = "13" And l11 = "1" Then
                            puerta13 = "11"
                            puer_asig = True
                        ElseIf ipp12.Text = "13" And l12 = "1" Then
                            puerta13 = "12"
                            puer_asig = True
                        ElseIf ipp13.Text = "13" And l13 = "1" Then
                            puerta13 = "13"
                            puer_asig = True
                        ElseIf ipp14.Text = "13" And l14 = "1" Then
                            puerta13 = "14"
                            puer_asig = True
                        ElseIf ipp15.Text = "13" And l15 = "1" Then
                            puerta13 = "15"
                            puer_asig = True
                        ElseIf ipp1.Text = "13" And l1 = "0" Then
                            puerta13 = "1"
                            puer_asig = True
                        ElseIf ipp2.Text = "13" And l2 = "0" Then
                            puerta13 = "2"
                            puer_asig = True
                        ElseIf ipp3.Text = "13" And l3 = "0" Then
                            puerta13 = "3"
                            puer_asig = True
                        ElseIf ipp4.Text = "13" And l4 = "0" Then
                            puerta13 = "4"
                            puer_asig = True
                        ElseIf ipp5.Text = "13" And l5 = "0" Then
                            puerta13 = "5"
                            puer_asig = True
                        ElseIf ipp6.Text = "13" And l6 = "0" Then
                            puerta13 = "6"
                            puer_asig = True
                        ElseIf ipp7.Text = "13" And l7 = "0" Then
                            puerta13 = "7"
                            puer_asig = True
                        ElseIf ipp8.Text = "13" And l8 = "0" Then
                            puerta13 = "8"
                            puer_asig = True
                        ElseIf ipp9.Text = "13" And l9 = "0" Then
                            puerta13 = "9"
                            puer_asig = True
                        ElseIf ipp10.Text = "13" And l10 = "0" Then
                            puerta13 = "10"
                            puer_asig = True
                        ElseIf ipp11.Text = "13" And l11 = "0" Then
                            puerta13 = "11"
                            puer_asig = True
                        ElseIf ipp12.Text = "13" And l12 = "0" Then
                            puerta13 = "12"
                            puer_asig = True
                        ElseIf ipp13.Text = "13" And l13 = "0" Then
                            puerta13 = "13"
                            puer_asig = True
                        ElseIf ipp14.Text = "13" And l14 = "0" Then
                            puerta13 = "14"
                            puer_asig = True
                        ElseIf ipp15.Text = "13" And l15 = "0" Then
                            puerta13 = "15"
                            puer_asig = True
                        Else
                        End If
                    ' This is the same two-pass search as the $ branch, but it matches l values of
                    ' "2" before falling back to "0".
                    Case "&"
                        If ipp1.Text = "13" And l1 = "2" Then
                            puerta13 = "1"
                            puer_asig = True
                        ElseIf ipp2.Text = "13" And l2 = "2" Then
                            puerta13 = "2"
                            puer_asig = True
                        ElseIf ipp3.Text = "13" And l3 = "2" Then
                            puerta13 = "3"
                            puer_asig = True
                        ElseIf ipp4.Text = "13" And l4 = "2" Then
                            puerta13 = "4"
                            puer_asig = True
                        ElseIf ipp5.Text = "13" And l5 = "2" Then
                            puerta13 = "5"
                            puer_asig = True
                        ElseIf ipp6.Text = "13" And l6 = "2" Then
                            puerta13 = "6"
                            puer_asig = True
                        ElseIf ipp7.Text = "13" And l7 = "2" Then
                            puerta13 = "7"
                            puer_asig = True
                        ElseIf ipp8.Text = "13" And l8 = "2" Then
                            puerta13 = "8"
                            puer_asig = True
                        ElseIf ipp9.Text = "13" And l9 = "2" Then
                            puerta13 = "9"
                            puer_asig = True
                        ElseIf ipp10.Text = "13" And l10 = "2" Then
                            puerta13 = "10"
                            puer_asig = True
                        ElseIf ipp11.Text = "13" And l11 = "2" Then
                            puerta13 = "11"
                            puer_asig = True
                        ElseIf ipp12.Text = "13" And l12 = "2" Then
                            puerta13 = "12"
                            puer_asig = True
                        ElseIf ipp13.Text = "13" And l13 = "2" Then
                            puerta13 = "13"
                            puer_asig = True
                        ElseIf ipp14.Text = "13" And l14 = "2" Then
                            puerta13 = "14"
                            puer_asig = True
                        ElseIf ipp15.Text = "13" And l15 = "2" Then
                            puerta13 = "15"
                            puer_asig = True
                        ElseIf ipp1.Text = "13" And l1 = "0" Then
                            puerta13 = "1"
                            puer_asig = True
                        ElseIf ipp2.Text = "13" And l2 = "0" Then
                            puerta13 = "2"
                            puer_asig = True
                        ElseIf ipp3.Text = "13" And l3 = "0" Then
                            puerta13 = "3"
                            puer_asig = True
                        ElseIf ipp4.Text = "13" And l4 = "0" Then
                            puerta13 = "4"
                            puer_asig = True
                        ElseIf ipp5.Text = "13" And l5 = "0" Then
                            puerta13 = "5"
                            puer_asig = True
                        ElseIf ipp6.Text = "13" And l6 = "0" Then
                            puerta13 = "6"
                            puer_asig = True
                        ElseIf ipp7.Text = "13" And l7 = "0" Then
                            puerta13 = "7"
                            puer_asig = True
                        ElseIf ipp8.Text = "13" And l8 = "0" Then
                            puerta13 = "8"
                            puer_asig = True
                        ElseIf ipp9.Text = "13" And l9 = "0" Then
                            puerta13 = "9"
                            puer_asig = True
                        ElseIf ipp10.Text = "13" And l10 = "0" Then
                            puerta13 = "10"
                            puer_asig = True
                        ElseIf ipp11.Text = "13" And l11 = "0" Then
                            puerta13 = "11"
                            puer_asig = True
                        ElseIf ipp12.Text = "13" And l12 = "0" Then
                            puerta13 = "12"
                            puer_asig = True
                        ElseIf ipp13.Text = "13" And l13 = "0" Then
                            puerta13 = "13"
                            puer_asig = True
                        ElseIf ipp14.Text = "13" And l14 = "0" Then
                            puerta13 = "14"
                            puer_asig = True
                        ElseIf ipp15.Text = "13" And l15 = "0" Then
                            puerta13 = "15"
                            puer_asig = True
                        Else
                        End If
                    ' This is the same two-pass search, matching l values of "3" first and then
                    ' "0".
                    Case "*"
                        If ipp1.Text = "13" And l1 = "3" Then
                            puerta13 = "1"
                            puer_asig = True
                        ElseIf ipp2.Text = "13" And l2 = "3" Then
                            puerta13 = "2"
                            puer_asig = True
                        ElseIf ipp3.Text = "13" And l3 = "3" Then
                            puerta13 = "3"
                            puer_asig = True
                        ElseIf ipp4.Text = "13" And l4 = "3" Then
                            puerta13 = "4"
                            puer_asig = True
                        ElseIf ipp5.Text = "13" And l5 = "3" Then
                            puerta13 = "5"
                            puer_asig = True
                        ElseIf ipp6.Text = "13" And l6 = "3" Then
                            puerta13 = "6"
                            puer_asig = True
                        ElseIf ipp7.Text = "13" And l7 = "3" Then
                            puerta13 = "7"
                            puer_asig = True
                        ElseIf ipp8.Text = "13" And l8 = "3" Then
                            puerta13 = "8"
                            puer_asig = True
                        ElseIf ipp9.Text = "13" And l9 = "3" Then
                            puerta13 = "9"
                            puer_asig = True
                        ElseIf ipp10.Text = "13" And l10 = "3" Then
                            puerta13 = "10"
                            puer_asig = True
                        ElseIf ipp11.Text = "13" And l11 = "3" Then
                            puerta13 = "11"
                            puer_asig = True
                        ElseIf ipp12.Text = "13" And l12 = "3" Then
                            puerta13 = "12"
                            puer_asig = True
                        ElseIf ipp13.Text = "13" And l13 = "3" Then
                            puerta13 = "13"
                            puer_asig = True
                        ElseIf ipp14.Text = "13" And l14 = "3" Then
                            puerta13 = "14"
                            puer_asig = True
                        ElseIf ipp15.Text = "13" And l15 = "3" Then
                            puerta13 = "15"
                            puer_asig = True
                        ElseIf ipp1.Text = "13" And l1 = "0" Then
                            puerta13 = "1"
                            puer_asig = True
                        ElseIf ipp2.Text = "13" And l2 = "0" Then
                            puerta13 = "2"
                            puer_asig = True
                        ElseIf ipp3.Text = "13" And l3 = "0" Then
                            puerta13 = "3"
                            puer_asig = True
                        ElseIf ipp4.Text = "13" And l4 = "0" Then
                            puerta13 = "4"
                            puer_asig = True
                        ElseIf ipp5.Text = "13" And l5 = "0" Then
                            puerta13 = "5"
                            puer_asig = True
                        ElseIf ipp6.Text = "13" And l6 = "0" Then
                            puerta13 = "6"
                            puer_asig = True
                        ElseIf ipp7.Text = "13" And l7 = "0" Then
                            puerta13 = "7"
                            puer_asig = True
                        ElseIf ipp8.Text = "13" And l8 = "0" Then
                            puerta13 = "8"
                            puer_asig = True
                        ElseIf ipp9.Text = "13" And l9 = "0" Then
                            puerta13 = "9"
                            puer_asig = True
                        ElseIf ipp10.Text = "13" And l10 = "0" Then
                            puerta13 = "10"
                            puer_asig = True
                        ElseIf ipp11.Text = "13" And l11 = "0" Then
                            puerta13 = "11"
                            puer_asig = True
                        ElseIf ipp12.Text = "13" And l12 = "0" Then
                            puerta13 = "12"
                            puer_asig = True
                        ElseIf ipp13.Text = "13" And l13 = "0" Then
                            puerta13 = "13"
                            puer_asig = True
                        ElseIf ipp14.Text = "13" And l14 = "0" Then
                            puerta13 = "14"
                            puer_asig = True
                        ElseIf ipp15.Text = "13" And l15 = "0" Then
                            puerta13 = "15"
                            puer_asig = True
                        Else
                        End If
                    ' This is the same two-pass search, matching l values of "4" first and then
                    ' "0".
                    Case "#"
                        If ipp1.Text = "13" And l1 = "4" Then
                            puerta13 = "1"
                            puer_asig = True
                        ElseIf ipp2.Text = "13" And l2 = "4" Then
                            puerta13 = "2"
                            puer_asig = True
                        ElseIf ipp3.Text = "13" And l3 = "4" Then
                            puerta13 = "3"
                            puer_asig = True
                        ElseIf ipp4.Text = "13" And l4 = "4" Then
                            puerta13 = "4"
                            puer_asig = True
                        ElseIf ipp5.Text = "13" And l5 = "4" Then
                            puerta13 = "5"
                            puer_asig = True
                        ElseIf ipp6.Text = "13" And l6 = "4" Then
                            puerta13 = "6"
                            puer_asig = True
                        ElseIf ipp7.Text = "13" And l7 = "4" Then
                            puerta13 = "7"
                            puer_asig = True
                        ElseIf ipp8.Text = "13" And l8 = "4" Then
                            puerta13 = "8"
                            puer_asig = True
                        ElseIf ipp9.Text = "13" And l9 = "4" Then
                            puerta13 = "9"
                            puer_asig = True
                        ElseIf ipp10.Text = "13" And l10 = "4" Then
                            puerta13 = "10"
                            puer_asig = True
                        ElseIf ipp11.Text = "13" And l11 = "4" Then
                            puerta13 = "11"
                            puer_asig = True
                        ElseIf ipp12.Text = "13" And l12 = "4" Then
                            puerta13 = "12"
                            puer_asig = True
                        ElseIf ipp13.Text = "13" And l13 = "4" Then
                            puerta13 = "13"
                            puer_asig = True
                        ElseIf ipp14.Text = "13" And l14 = "4" Then
                            puerta13 = "14"
                            puer_asig = True
                        ElseIf ipp15.Text = "13" And l15 = "4" Then
                            puerta13 = "15"
                            puer_asig = True
                        ElseIf ipp1.Text = "13" And l1 = "0" Then
                            puerta13 = "1"
                            puer_asig = True
                        ElseIf ipp2.Text = "13" And l2 = "0" Then
                            puerta13 = "2"
                            puer_asig = True
                        ElseIf ipp3.Text = "13" And l3 = "0" Then
                            puerta13 = "3"
                            puer_asig = True
                        ElseIf ipp4.Text = "13" And l4 = "0" Then
                            puerta13 = "4"
                            puer_asig = True
                        ElseIf ipp5.Text = "13" And l5 = "0" Then
                            puerta13 = "5"
                            puer_asig = True
                        ElseIf ipp6.Text = "13" And l6 = "0" Then
                            puerta13 = "6"
                            puer_asig = True
                        ElseIf ipp7.Text = "13" And l7 = "0" Then
                            puerta13 = "7"
                            puer_asig = True
                        ElseIf ipp8.Text = "13" And l8 = "0" Then
                            puerta13 = "8"
                            puer_asig = True
                        ElseIf ipp9.Text = "13" And l9 = "0" Then
                            puerta13 = "9"
                            puer_asig = True
                        ElseIf ipp10.Text = "13" And l10 = "0" Then
                            puerta13 = "10"
                            puer_asig = True
                        ElseIf ipp11.Text = "13" And l11 = "0" Then
                            puerta13 = "11"
                            puer_asig = True
                        ElseIf ipp12.Text = "13" And l12 = "0" Then
                            puerta13 = "12"
                            puer_asig = True
                        ElseIf ipp13.Text = "13" And l13 = "0" Then
                            puerta13 = "13"
                            puer_asig = True
                        ElseIf ipp14.Text = "13" And l14 = "0" Then
                            puerta13 = "14"
                            puer_asig = True
                        ElseIf ipp15.Text = "13" And l15 = "0" Then
                            puerta13 = "15"
                            puer_asig = True
                        Else
                        End If
                    Case Else
                End Select
            End If
        Else
            ' With the parameter off, no slot is chosen for this frame.
            insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
        End If
        '- Verifica si viene activo el parametro de conversion de lector proximidad a conv_hex_4 - - - - - - - - - - -
        If conv_hex_4.Text = "1" Then
            'verificamos si el septimo digito es 0
            Try
                ' The ten-character check is made on everything after the reader prefix, or on the
                ' whole frame when it has none. A remainder of exactly ten characters
                ' is passed through untouched. Anything else is read as a decimal number and
                ' rewritten in hex after a single "0". For example, "$12345678" has an 8-character
                ' remainder and Hex(12345678) is "BC614E", so Track becomes "$0BC614E".
                Dim pref_conv As String = ""
                ' pref_conv stays empty when the frame has no recognised prefix. Len(pref_conv) +
                ' 1 is then 1, so the length check and the conversion see the whole frame.
                If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                    pref_conv = Mid(Track, 1, 1)
                End If
                ' The empty Then branch is what keeps a ten-character remainder unchanged. Every
                ' other length goes to the conversion.
                If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                Else
                    ' The prefix is kept in front, so the prefix removal below still works on the
                    ' converted value. If the remainder cannot be converted to a number, the
                    ' exception is raised before the assignment, and the Catch leaves Track
                    ' exactly as received.
                    Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))
                End If
            Catch ex As Exception
            End Try
        Else
            'no hacemos nada
        End If
        '- Despues de verificar el septimo digito para los caso que se deba tomar los 10 digitos capturados
        '- creamos una variable para capturar los 10 digitos
        Dim tama_tarj As Integer
        ' tama_tarj holds the full length including any prefix. Mid(Track, 2, tama_tarj - 1)
        ' therefore takes everything after the first character, so "$0BC614E" (8 characters) gives
        ' "0BC614E".
        tama_tarj = Len(Track)
        Dim Track_sin_ent As String
        ' Only these four characters count as a prefix. A frame starting with anything else is
        ' used whole as the card number.
        If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
            ' A frame that is a single prefix character gives a length of 0 here, which yields an
            ' empty card number.
            Track_sin_ent = Mid(Track, 2, tama_tarj - 1)
        Else
            Track_sin_ent = Track
        End If

        ' tama_tarj is recomputed after the prefix is removed. The 11-character trims below rely
        ' on it being the stripped length, which gives Mid a length of 10.
        tama_tarj = Len(Track_sin_ent)

        ' mod_Es decides which end of an 11-character number is dropped: empty drops the first
        ' character, "1" drops the last, and any other value keeps all 11. Numbers of any other
        ' length pass through unchanged. Example: "01234567890" becomes "1234567890" when mod_Es
        ' is empty and "0123456789" when it is "1".
        If My.Settings.mod_Es = "" Then 'si el parametros de ES esta vacio
            If Len(Track_sin_ent) = 11 Then
                ' Starting at position 2 with length 10 skips the first character and keeps the
                ' remaining ten.
                Track_sin_ent = Mid(Track_sin_ent, 2, tama_tarj - 1)
            End If
        ElseIf My.Settings.mod_Es = "1" Then '   - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -
            If Len(Track_sin_ent) = 11 Then
                ' Starting at position 1 with length 10 keeps the first ten characters and drops
                ' the last.
                Track_sin_ent = Mid(Track_sin_ent, 1, tama_tarj - 1)
            End If
        End If

        ' tt13 selects the identification mode. "1" makes a single call. "2" makes a first call
        ' and a second only after a successful first. Any other value makes a single call without
        ' defaulting the door.
        If tt13.Text = "1" Then

            ' num_menu_term_13 is shared form state. It is reset to "0,1,2" before each
            ' identification in this mode, so no earlier value carries over.
            num_menu_term_13 = "0,1,2"

            ' When the search found no slot, or reader control is off, the door falls back to
            ' "13". A slot chosen above is kept as is.
            If puer_asig = False Then
                puerta13 = "13"
            End If
            ' The card number passed here has its prefix removed, any hex conversion applied and,
            ' when it had 11 characters, one character trimmed per mod_Es.
            UserIdentifytarjeta13(Track_sin_ent)

        ElseIf tt13.Text = "2" Then

            num_menu_term_13 = "0,1,2"
            ' acc_13_ok is cleared just before the first call. The check after the call can then
            ' see True only if it was set while that identification ran.
            Me.acc_13_ok = False

            If puer_asig = False Then
                puerta13 = "13"
            End If

            ' The first identification runs with the menu value "0,1,2" set just above.
            UserIdentifytarjeta13(Track_sin_ent)

            ' The second call runs only when acc_13_ok became True during the first call. A failed
            ' first identification ends the method here.
            If Me.acc_13_ok = True Then

                ' num_menu_term_13 was set to "0,1,2" just above, so this rewrite to "0,2,1"
                ' happens only if the first call changed it to exactly "0". Any other value is
                ' passed through untouched.
                If num_menu_term_13 = "0" Then
                    num_menu_term_13 = "0,2,1"
                End If

                ' The second identification uses the same card number. puerta13 keeps the value
                ' used by the first call unless that call changed it.
                UserIdentifytarjeta13(Track_sin_ent)

            End If

        Else
            ' In this mode num_menu_term_13 is not reset, so it keeps whatever earlier code left
            ' in it. Only the exact value "0" is rewritten to "0,2,1".
            If num_menu_term_13 = "0" Then
                num_menu_term_13 = "0,2,1"
            End If
            ' puerta13 is not defaulted in this mode. It keeps the value set by the door search
            ' above, or the value left by an earlier event when no slot matched.
            UserIdentifytarjeta13(Track_sin_ent)
        End If

    End Sub

End Class
