' Handles a card track reported by the reader control on terminal 3 and turns it into a card
' number and a door choice for identification. Each event bumps the terminal's counter and logs
' the raw track. In file mode the handler then only writes the track out. Otherwise the leading
' prefix character can pick a door slot by matching reader values across fifteen slots. The track
' can then be rewritten to hex, the prefix and an eleventh character are stripped, and
' UserIdentifytarjeta3 runs once or twice depending on the tt3 mode. The door, menu string and
' access flag are form fields (puerta3, num_menu_term_3, acc_3_ok); they are set before each
' UserIdentifytarjeta3 call, and acc_3_ok is read after it.
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Net.Sockets
Imports System.Web
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports NITGEN.SDK
Imports NITGEN.SDK.NBioBSP
Imports System.ComponentModel.ByteConverter
Imports System.Management


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised with the raw text read from a card. The first character may be one of the reader
    ''' prefixes $, &amp;, * or #, and the rest is the card number.
    ''' </summary>
    Private Sub KBIOMAXctl3_OnTrack(ByVal Track As String) Handles KBIOMAXctl3.OnTrack
        ' The terminal's activity indicator turns green while the track is processed, and every
        ' branch below sets it back to white at its end.
        act_T3.BackColor = Color.Green
        ' N_e_T3 holds the running count of tracks. Its text must be numeric because Int converts
        ' it, and the sum is written back as text. An empty or non-numeric text makes this line
        ' throw before anything else runs.
        N_e_T3.Text = Int(N_e_T3.Text) + 1
        ' Repaints now so the green indicator and the new count show before the work below runs,
        ' instead of only once the handler has returned.
        Refresh()
        ' timeout_t3 is cleared on every track before the mode split, so tracks handled in file
        ' mode reset it too.
        timeout_t3 = 0
        ' Declared without a value, so it starts False on each event; only a successful slot match
        ' in the reader lookup sets it True.
        Dim puerta_encontrada As Boolean
        ' Logs the unmodified track, before any prefix stripping or hex conversion, so the log
        ' shows exactly what the reader sent. The later messages pass "0" as the second argument,
        ' where this one passes "1".
        insertar_notificacion("Terminal 3 Recibio trama OnTrack: " & Track, "1")
        ' In file mode the track, prefixed with "3_", is only written out. No lookup, conversion
        ' or identification runs, and puerta3 and num_menu_term_3 are left untouched.
        If My.Settings.Modo_Archivo_RFID_normal = "1" Then
            Escribir_Archivo_tag_normal("3_" & Track)
            ' Nothing else runs in this branch, so the indicator goes straight back to white after
            ' the write.
            act_T3.BackColor = Color.White

        Else
            ' control_lectores switches the prefix-based door lookup on. With it off, the lookup
            ' is skipped and puerta_encontrada stays False.
            If control_lectores = True Then
                insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")
                Dim cod_lector As String

                ' Mid with start 1 and length 1 returns the first character. For an empty track it
                ' returns an empty string, which then matches no Case below.
                cod_lector = Mid(Track, 1, 1)
                insertar_notificacion("Terminal 3 Recibio trama OnTrack Lector : " & cod_lector, "0")
                If cod_lector = "$" Or cod_lector = "&" Or cod_lector = "*" Or cod_lector = "#" Then
                Else

                End If


                ' The prefix picks the reader value to look for: "$" is "1", "&" is "2", "*" is
                ' "3" and "#" is "4". Door slots 1 to 15 are searched in order for one whose ipp
                ' text is "3" and whose l value matches. The lowest-numbered slot wins. If none
                ' matches, the first slot on "3" with l = "0" is used. If that also fails, puerta3
                ' keeps its previous value and puerta_encontrada stays False.
                Select Case cod_lector
                    ' Exact pass: the first slot whose ipp text is "3" and whose l value is "1".
                    ' The ipp test compares text, so a value such as " 3" or "03" does not count
                    ' as "3".
                    Case "$"
                        If ipp1.Text = "3" And l1 = "1" Then
                            puerta3 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "3" And l2 = "1" Then
                            puerta3 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "3" And l3 = "1" Then
                            puerta3 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "3" And l4 = "1" Then
                            puerta3 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "3" And l5 = "1" Then
                            puerta3 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "3" And l6 = "1" Then
                            puerta3 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "3" And l7 = "1" Then
                            puerta3 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "3" And l8 = "1" Then
                            puerta3 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "3" And l9 = "1" Then
                            puerta3 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "3" And l10 = "1" Then
                            puerta3 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "3" And l11 = "1" Then
                            puerta3 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "3" And l12 = "1" Then
                            puerta3 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "3" And l13 = "1" Then
                            puerta3 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "3" And l14 = "1" Then
                            puerta3 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "3" And l15 = "1" Then
                            puerta3 = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "3" And l1 = "0" Then
                            puerta3 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "3" And l2 = "0" Then
                            puerta3 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "3" And l3 = "0" Then
                            puerta3 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "3" And l4 = "0" Then
                            puerta3 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "3" And l5 = "0" Then
                            puerta3 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "3" And l6 = "0" Then
                            puerta3 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "3" And l7 = "0" Then
                            puerta3 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "3" And l8 = "0" Then
                            puerta3 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "3" And l9 = "0" Then
                            puerta3 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "3" And l10 = "0" Then
                            puerta3 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "3" And l11 = "0" Then
                            puerta3 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "3" And l12 = "0" Then
                            puerta3 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "3" And l13 = "0" Then
                            puerta3 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "3" And l14 = "0" Then
                            puerta3 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "3" And l15 = "0" Then
                            puerta3 = "15"
                            puerta_encontrada = True
                        Else

                        End If
                    ' With ipp4 "3", l4 "0" and ipp9 "3", l9 "2", an "&" track picks door "9"
                    ' rather than "4", because every exact-match test is made before the first
                    ' fallback test.
                    Case "&"

                        If ipp1.Text = "3" And l1 = "2" Then
                            puerta3 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "3" And l2 = "2" Then
                            puerta3 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "3" And l3 = "2" Then
                            puerta3 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "3" And l4 = "2" Then
                            puerta3 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "3" And l5 = "2" Then
                            puerta3 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "3" And l6 = "2" Then
                            puerta3 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "3" And l7 = "2" Then
                            puerta3 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "3" And l8 = "2" Then
                            puerta3 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "3" And l9 = "2" Then
                            puerta3 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "3" And l10 = "2" Then
                            puerta3 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "3" And l11 = "2" Then
                            puerta3 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "3" And l12 = "2" Then
                            puerta3 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "3" And l13 = "2" Then
                            puerta3 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "3" And l14 = "2" Then
                            puerta3 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "3" And l15 = "2" Then
                            puerta3 = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "3" And l1 = "0" Then
                            puerta3 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "3" And l2 = "0" Then
                            puerta3 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "3" And l3 = "0" Then
                            puerta3 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "3" And l4 = "0" Then
                            puerta3 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "3" And l5 = "0" Then
                            puerta3 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "3" And l6 = "0" Then
                            puerta3 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "3" And l7 = "0" Then
                            puerta3 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "3" And l8 = "0" Then
                            puerta3 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "3" And l9 = "0" Then
                            puerta3 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "3" And l10 = "0" Then
                            puerta3 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "3" And l11 = "0" Then
                            puerta3 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "3" And l12 = "0" Then
                            puerta3 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "3" And l13 = "0" Then
                            puerta3 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "3" And l14 = "0" Then
                            puerta3 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "3" And l15 = "0" Then
                            puerta3 = "15"
                            puerta_encontrada = True
                        Else

                        End If

                    ' If no slot has ipp text "3", neither pass matches and puerta3 keeps the door
                    ' from an earlier event. The "1" and "2" tt3 modes later overwrite it with
                    ' "3"; the other modes do not.
                    Case "*"
                        If ipp1.Text = "3" And l1 = "3" Then
                            puerta3 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "3" And l2 = "3" Then
                            puerta3 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "3" And l3 = "3" Then
                            puerta3 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "3" And l4 = "3" Then
                            puerta3 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "3" And l5 = "3" Then
                            puerta3 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "3" And l6 = "3" Then
                            puerta3 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "3" And l7 = "3" Then
                            puerta3 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "3" And l8 = "3" Then
                            puerta3 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "3" And l9 = "3" Then
                            puerta3 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "3" And l10 = "3" Then
                            puerta3 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "3" And l11 = "3" Then
                            puerta3 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "3" And l12 = "3" Then
                            puerta3 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "3" And l13 = "3" Then
                            puerta3 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "3" And l14 = "3" Then
                            puerta3 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "3" And l15 = "3" Then
                            puerta3 = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "3" And l1 = "0" Then
                            puerta3 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "3" And l2 = "0" Then
                            puerta3 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "3" And l3 = "0" Then
                            puerta3 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "3" And l4 = "0" Then
                            puerta3 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "3" And l5 = "0" Then
                            puerta3 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "3" And l6 = "0" Then
                            puerta3 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "3" And l7 = "0" Then
                            puerta3 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "3" And l8 = "0" Then
                            puerta3 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "3" And l9 = "0" Then
                            puerta3 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "3" And l10 = "0" Then
                            puerta3 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "3" And l11 = "0" Then
                            puerta3 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "3" And l12 = "0" Then
                            puerta3 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "3" And l13 = "0" Then
                            puerta3 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "3" And l14 = "0" Then
                            puerta3 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "3" And l15 = "0" Then
                            puerta3 = "15"
                            puerta_encontrada = True
                        Else

                        End If
                    ' When two slots on "3" both carry l = "4", for example slots 2 and 7, the "#"
                    ' case picks "2", because the chain stops at the first true test.
                    Case "#"
                        If ipp1.Text = "3" And l1 = "4" Then
                            puerta3 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "3" And l2 = "4" Then
                            puerta3 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "3" And l3 = "4" Then
                            puerta3 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "3" And l4 = "4" Then
                            puerta3 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "3" And l5 = "4" Then
                            puerta3 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "3" And l6 = "4" Then
                            puerta3 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "3" And l7 = "4" Then
                            puerta3 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "3" And l8 = "4" Then
                            puerta3 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "3" And l9 = "4" Then
                            puerta3 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "3" And l10 = "4" Then
                            puerta3 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "3" And l11 = "4" Then
                            puerta3 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "3" And l12 = "4" Then
                            puerta3 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "3" And l13 = "4" Then
                            puerta3 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "3" And l14 = "4" Then
                            puerta3 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "3" And l15 = "4" Then
                            puerta3 = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "3" And l1 = "0" Then
                            puerta3 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "3" And l2 = "0" Then
                            puerta3 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "3" And l3 = "0" Then
                            puerta3 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "3" And l4 = "0" Then
                            puerta3 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "3" And l5 = "0" Then
                            puerta3 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "3" And l6 = "0" Then
                            puerta3 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "3" And l7 = "0" Then
                            puerta3 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "3" And l8 = "0" Then
                            puerta3 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "3" And l9 = "0" Then
                            puerta3 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "3" And l10 = "0" Then
                            puerta3 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "3" And l11 = "0" Then
                            puerta3 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "3" And l12 = "0" Then
                            puerta3 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "3" And l13 = "0" Then
                            puerta3 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "3" And l14 = "0" Then
                            puerta3 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "3" And l15 = "0" Then
                            puerta3 = "15"
                            puerta_encontrada = True
                        Else

                        End If
                End Select

            Else
                ' Logged on every track while the lookup is off; puerta_encontrada is still False
                ' at this point.
                insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
            End If

            Dim largo As Integer
            Dim numero_tarjeta As String
            ' When conv_hex_4 is "1", everything after the reader prefix (the whole track when it
            ' has none) is read as a decimal number and rewritten in hex with a "0" in front, unless
            ' it is already exactly 10 characters long. For example, "$12345678" has an 8-character
            ' body, Hex(12345678) is "BC614E", and the result is "$0BC614E". The prefix is kept as
            ' it is. If the conversion throws, Track stays as it was received.
            If conv_hex_4.Text = "1" Then
                Try
                    ' pref_conv stays empty for a track without a known prefix, so Len gives 0 and
                    ' the body starts at the first character.
                    Dim pref_conv As String = ""
                    If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                        pref_conv = Mid(Track, 1, 1)
                    End If
                    ' Only the body is measured, not the prefix. For "$0012345678" the body has 10
                    ' characters, so Track passes unchanged.
                    If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                    Else
                        ' Hex receives the body as a string and must convert it to a number first,
                        ' so a body that does not convert throws and the Catch keeps the original
                        ' track. The "0" is added whatever length the hex text turns out to have.
                        Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))

                    End If
                Catch ex As Exception

                End Try
            Else
            End If

            largo = Len(Track)
            ' Removes the one-character reader prefix, which has already served the door lookup.
            ' "&0BC614E" gives "0BC614E". A track that is only "$" gives an empty number, because
            ' the length passed to Mid is 0.
            If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                numero_tarjeta = Mid(Track, 2, largo - 1)
            Else
                ' A track without a known prefix is used whole as the card number.
                numero_tarjeta = Track

            End If


            ' The length is taken again because numero_tarjeta may be one character shorter than Track.
            largo = Len(numero_tarjeta)
            ' Only numbers of exactly 11 characters are cut. With mod_Es empty, "01234567890"
            ' loses its first character and becomes "1234567890". With mod_Es "1" it loses its
            ' last character and becomes "0123456789". Any other mod_Es value, or any other
            ' length, leaves the number as it is.
            If My.Settings.mod_Es = "" Then
                If Len(numero_tarjeta) = 11 Then
                    numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
                End If
            ElseIf My.Settings.mod_Es = "1" Then
                If Len(numero_tarjeta) = 11 Then
                    numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)
                End If

            End If

            ' tt3 picks the identification mode. "1" runs one identification with the menu reset
            ' to "0,1,2". "2" may run it twice. Any other value runs it once, with the menu
            ' carried over from earlier events.
            If tt3.Text = "1" Then
                num_menu_term_3 = "0,1,2"

                ' puerta_encontrada can only become True in the reader lookup above. When the lookup is
                ' switched off, or finds nothing, it is still False from its declaration and the
                ' door falls back to "3".
                If puerta_encontrada = False Then
                    ' Default door when the lookup did not choose one; a door found by the lookup
                    ' is kept.
                    puerta3 = "3"
                End If

                ' Only the card number is passed. The door and menu set just above are form
                ' fields, not arguments, so they must be in place before this call.
                UserIdentifytarjeta3(numero_tarjeta)
                act_T3.BackColor = Color.White
            ElseIf tt3.Text = "2" Then
                num_menu_term_3 = "0,1,2"
                ' acc_3_ok is cleared first so that a True value after the call can only come from
                ' this event, not from an earlier track.
                acc_3_ok = False
                If puerta_encontrada = False Then

                    puerta3 = "3"
                End If

                UserIdentifytarjeta3(numero_tarjeta)
                ' A second identification runs with the same card number only when the first call
                ' left acc_3_ok True.
                If acc_3_ok = True Then
                    ' num_menu_term_3 was "0,1,2" just before the first call, so it can equal "0"
                    ' here only if that call changed it. In that case the second pass uses the
                    ' order "0,2,1"; otherwise it uses whatever value the first call left.
                    If num_menu_term_3 = "0" Then
                        num_menu_term_3 = "0,2,1"
                    End If
                    UserIdentifytarjeta3(numero_tarjeta)
                End If
                act_T3.BackColor = Color.White

            Else
                ' In this mode the menu string is not reset, so it keeps its value from earlier
                ' events. A bare "0" becomes "0,2,1", and any other value is used unchanged.
                ' puerta3 also keeps the lookup result or its earlier value, since no "3" default
                ' is applied here.
                If num_menu_term_3 = "0" Then
                    num_menu_term_3 = "0,2,1"

                End If

                ' Runs a single identification with whatever door and menu the fields hold at this
                ' point.
                UserIdentifytarjeta3(numero_tarjeta)
                act_T3.BackColor = Color.White
            End If

        End If

    End Sub
End Class
