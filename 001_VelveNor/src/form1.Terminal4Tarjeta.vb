' Handles a card frame from the terminal 4 reader control. It flashes an activity indicator,
' counts the frame, and then either appends the frame to a file or turns it into a card number
' that it passes to UserIdentifytarjeta4. In the identification path, the first character of the
' frame picks a reader code, and the form's fifteen door slots (ipp1 to ipp15, compared with l1 to
' l15) are searched for a slot that matches terminal 4 and that code, with "0" as a fallback; the
' result is left in the shared field puerta4. The frame may then be rewritten as hex, loses its
' reader prefix and, at 11 characters, loses one end character chosen by the mod_Es setting. The
' tt4 text sets num_menu_term_4, and it decides whether UserIdentifytarjeta4 runs a second time,
' based on acc_4_ok after the first call.
Imports System.Net.Sockets
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports System.Management

Imports System.DirectoryServices

Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.IO.Path
Imports System.Web


Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' Runs for every OnTrack event of KBIOMAXctl4, with the raw frame text as Track. Track is
    ''' reassigned below when hex conversion is on, so the card-number steps see the converted text,
    ''' not the frame as received. When Modo_Archivo_RFID_normal is "1", only the indicator, the
    ''' counter and the file record are handled.
    ''' </summary>
    Public Sub KBIOMAXctl4_OnTrack(ByVal Track As String) Handles KBIOMAXctl4.OnTrack
        ' Green marks a frame in progress; each branch below sets the indicator back to white when
        ' it is done, including the file-mode branch.
        act_T4.BackColor = Color.Green
        ' The frame counter exists only as label text: the text is converted with Int, incremented
        ' and written back, so "7" becomes "8".
        N_e_T4.Text = Int(N_e_T4.Text) + 1
        ' Refresh repaints the form at once, so the green indicator and the new count are visible
        ' before the rest of this handler runs.
        Me.Refresh()

        ' puerta_encontrada stays False unless a door matched below. That covers reader control being off,
        ' an unknown prefix and no matching door. In modes 1 and 2 of tt4 a False value makes
        ' puerta4 default to "4". In any other mode puerta4 is not reset here.
        Dim puerta_encontrada As Boolean
        ' File mode records the frame and does nothing else: no door lookup, no hex conversion, no
        ' identification, and timeout_t4 is left unchanged.
        If My.Settings.Modo_Archivo_RFID_normal = "1" Then
            ' The record is the terminal number, an underscore and the untouched frame, for
            ' example "4_$1234567".
            Escribir_Archivo_tag_normal(("4" & "_" & Track))
            act_T4.BackColor = Color.White


        Else
            ' timeout_t4 is set back to zero on every frame that takes the identification path.
            timeout_t4 = 0
            ' Every frame in this path is logged before any parsing, with "1" as the second
            ' argument; the reader-control messages below pass "0".
            insertar_notificacion("Terminal 4 Recibio trama OnTrack: " & Track, "1")
            ' When control_lectores is False the whole door search is skipped and the frame goes
            ' straight to conversion.
            If control_lectores = True Then
                insertar_notificacion("Parametro ( Control LEctores ) activado " & control_lectores, "0")
                ' Mid from position 1 with length 1 gives the first character, or an empty string
                ' for an empty Track; an empty or unknown code matches no Case below, so no door
                ' is resolved.
                Dim cod_lector = Mid(Track, 1, 1)

                insertar_notificacion("Terminal 4 Recibio trama OnTrack Lector : " & cod_lector, "0")

                If cod_lector = "$" Or cod_lector = "&" Or cod_lector = "*" Or cod_lector = "#" Then
                Else

                End If

                ' Each prefix has its own code that the slot values are compared with: "$" uses
                ' "1", "&" uses "2", "*" uses "3" and "#" uses "4". Only slots whose ipp text is
                ' "4" are ever considered.
                Select Case cod_lector

                    ' Two passes in slot order: first the lowest slot whose value is "1", then,
                    ' only if there is none, the lowest slot whose value is "0". So a "0" slot at
                    ' 2 loses to a "1" slot at 9, and puerta4 becomes "9".
                    Case "$"
                        If ipp1.Text = "4" And l1 = "1" Then
                            puerta4 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "4" And l2 = "1" Then
                            puerta4 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "4" And l3 = "1" Then
                            puerta4 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "4" And l4 = "1" Then
                            puerta4 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "4" And l5 = "1" Then
                            puerta4 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "4" And l6 = "1" Then
                            puerta4 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "4" And l7 = "1" Then
                            puerta4 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "4" And l8 = "1" Then
                            puerta4 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "4" And l9 = "1" Then
                            puerta4 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "4" And l10 = "1" Then
                            puerta4 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "4" And l11 = "1" Then
                            puerta4 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "4" And l12 = "1" Then
                            puerta4 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "4" And l13 = "1" Then
                            puerta4 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "4" And l14 = "1" Then
                            puerta4 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "4" And l15 = "1" Then
                            puerta4 = "15"
                            puerta_encontrada = True


                        ElseIf ipp1.Text = "4" And l1 = "0" Then
                            ' Fallback pass, reached only when no slot from 1 to 15 matched the
                            ' reader's own code; because every prefix ends with this pass, a "0"
                            ' slot can be chosen for any of the four prefixes.
                            puerta4 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "4" And l2 = "0" Then
                            puerta4 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "4" And l3 = "0" Then
                            puerta4 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "4" And l4 = "0" Then
                            puerta4 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "4" And l5 = "0" Then
                            puerta4 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "4" And l6 = "0" Then
                            puerta4 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "4" And l7 = "0" Then
                            puerta4 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "4" And l8 = "0" Then
                            puerta4 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "4" And l9 = "0" Then
                            puerta4 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "4" And l10 = "0" Then
                            puerta4 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "4" And l11 = "0" Then
                            puerta4 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "4" And l12 = "0" Then
                            puerta4 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "4" And l13 = "0" Then
                            puerta4 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "4" And l14 = "0" Then
                            puerta4 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "4" And l15 = "0" Then
                            puerta4 = "15"
                            puerta_encontrada = True
                        End If

                    ' "&" follows the same two passes with code "2". Its fallback chain is split
                    ' across an Else and a nested If, but it checks the slots in the same order
                    ' and gives the same result as the flat chains of the other cases.
                    Case "&"
                        If ipp1.Text = "4" And l1 = "2" Then
                            puerta4 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "4" And l2 = "2" Then
                            puerta4 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "4" And l3 = "2" Then
                            puerta4 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "4" And l4 = "2" Then
                            puerta4 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "4" And l5 = "2" Then
                            puerta4 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "4" And l6 = "2" Then
                            puerta4 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "4" And l7 = "2" Then
                            puerta4 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "4" And l8 = "2" Then
                            puerta4 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "4" And l9 = "2" Then
                            puerta4 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "4" And l10 = "2" Then
                            puerta4 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "4" And l11 = "2" Then
                            puerta4 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "4" And l12 = "2" Then
                            puerta4 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "4" And l13 = "2" Then
                            puerta4 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "4" And l14 = "2" Then
                            puerta4 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "4" And l15 = "2" Then
                            puerta4 = "15"
                            puerta_encontrada = True


                        ElseIf ipp1.Text = "4" And l1 = "0" Then
                            puerta4 = "1"
                            puerta_encontrada = True
                        Else
                            If ipp2.Text = "4" And l2 = "0" Then
                                puerta4 = "2"
                                puerta_encontrada = True
                            ElseIf ipp3.Text = "4" And l3 = "0" Then
                                puerta4 = "3"
                                puerta_encontrada = True
                            ElseIf ipp4.Text = "4" And l4 = "0" Then
                                puerta4 = "4"
                                puerta_encontrada = True
                            ElseIf ipp5.Text = "4" And l5 = "0" Then
                                puerta4 = "5"
                                puerta_encontrada = True
                            ElseIf ipp6.Text = "4" And l6 = "0" Then
                                puerta4 = "6"
                                puerta_encontrada = True
                            ElseIf ipp7.Text = "4" And l7 = "0" Then
                                puerta4 = "7"
                                puerta_encontrada = True
                            ElseIf ipp8.Text = "4" And l8 = "0" Then
                                puerta4 = "8"
                                puerta_encontrada = True
                            ElseIf ipp9.Text = "4" And l9 = "0" Then
                                puerta4 = "9"
                                puerta_encontrada = True
                            ElseIf ipp10.Text = "4" And l10 = "0" Then
                                puerta4 = "10"
                                puerta_encontrada = True
                            ElseIf ipp11.Text = "4" And l11 = "0" Then
                                puerta4 = "11"
                                puerta_encontrada = True
                            ElseIf ipp12.Text = "4" And l12 = "0" Then
                                puerta4 = "12"
                                puerta_encontrada = True
                            ElseIf ipp13.Text = "4" And l13 = "0" Then
                                puerta4 = "13"
                                puerta_encontrada = True
                            ElseIf ipp14.Text = "4" And l14 = "0" Then
                                puerta4 = "14"
                                puerta_encontrada = True
                            ElseIf ipp15.Text = "4" And l15 = "0" Then
                                puerta4 = "15"
                                puerta_encontrada = True
                            End If
                        End If
                    ' "*" follows the same two passes with code "3".
                    Case "*"
                        If ipp1.Text = "4" And l1 = "3" Then
                            puerta4 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "4" And l2 = "3" Then
                            puerta4 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "4" And l3 = "3" Then
                            puerta4 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "4" And l4 = "3" Then
                            puerta4 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "4" And l5 = "3" Then
                            puerta4 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "4" And l6 = "3" Then
                            puerta4 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "4" And l7 = "3" Then
                            puerta4 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "4" And l8 = "3" Then
                            puerta4 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "4" And l9 = "3" Then
                            puerta4 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "4" And l10 = "3" Then
                            puerta4 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "4" And l11 = "3" Then
                            puerta4 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "4" And l12 = "3" Then
                            puerta4 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "4" And l13 = "3" Then
                            puerta4 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "4" And l14 = "3" Then
                            puerta4 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "4" And l15 = "3" Then
                            puerta4 = "15"
                            puerta_encontrada = True

                        ElseIf ipp1.Text = "4" And l1 = "0" Then
                            puerta4 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "4" And l2 = "0" Then
                            puerta4 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "4" And l3 = "0" Then
                            puerta4 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "4" And l4 = "0" Then
                            puerta4 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "4" And l5 = "0" Then
                            puerta4 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "4" And l6 = "0" Then
                            puerta4 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "4" And l7 = "0" Then
                            puerta4 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "4" And l8 = "0" Then
                            puerta4 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "4" And l9 = "0" Then
                            puerta4 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "4" And l10 = "0" Then
                            puerta4 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "4" And l11 = "0" Then
                            puerta4 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "4" And l12 = "0" Then
                            puerta4 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "4" And l13 = "0" Then
                            puerta4 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "4" And l14 = "0" Then
                            puerta4 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "4" And l15 = "0" Then
                            puerta4 = "15"
                            puerta_encontrada = True
                        End If

                    ' "#" follows the same two passes with code "4", then falls back to "0".
                    Case "#"
                        If ipp1.Text = "4" And l1 = "4" Then
                            puerta4 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "4" And l2 = "4" Then
                            puerta4 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "4" And l3 = "4" Then
                            puerta4 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "4" And l4 = "4" Then
                            puerta4 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "4" And l5 = "4" Then
                            puerta4 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "4" And l6 = "4" Then
                            puerta4 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "4" And l7 = "4" Then
                            puerta4 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "4" And l8 = "4" Then
                            puerta4 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "4" And l9 = "4" Then
                            puerta4 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "4" And l10 = "4" Then
                            puerta4 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "4" And l11 = "4" Then
                            puerta4 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "4" And l12 = "4" Then
                            puerta4 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "4" And l13 = "4" Then
                            puerta4 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "4" And l14 = "4" Then
                            puerta4 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "4" And l15 = "4" Then
                            puerta4 = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "4" And l1 = "0" Then
                            puerta4 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "4" And l2 = "0" Then
                            puerta4 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "4" And l3 = "0" Then
                            puerta4 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "4" And l4 = "0" Then
                            puerta4 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "4" And l5 = "0" Then
                            puerta4 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "4" And l6 = "0" Then
                            puerta4 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "4" And l7 = "0" Then
                            puerta4 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "4" And l8 = "0" Then
                            puerta4 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "4" And l9 = "0" Then
                            puerta4 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "4" And l10 = "0" Then
                            puerta4 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "4" And l11 = "0" Then
                            puerta4 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "4" And l12 = "0" Then
                            puerta4 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "4" And l13 = "0" Then
                            puerta4 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "4" And l14 = "0" Then
                            puerta4 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "4" And l15 = "0" Then
                            puerta4 = "15"
                            puerta_encontrada = True
                        End If

                End Select

            Else
                ' With reader control off, no door is resolved and puerta_encontrada stays False.
                insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
            End If


            ' Hex conversion keeps the reader prefix and converts everything after it (the whole
            ' Track when it has none) as a decimal number. A "0" is placed in front of the hex
            ' digits. Example: "$1234567" becomes "$012D687", since 1234567 is 12D687 in hex. A
            ' remainder of exactly 10 characters is left as it is.
            If conv_hex_4.Text = "1" Then
                ' A remainder that is not a decimal number makes the conversion throw. The empty
                ' Catch then leaves Track exactly as received, so the card number below comes from
                ' the unconverted frame.
                Try
                    Dim pref_conv As String = ""
                    ' The prefix is kept apart so that only the digits after it are converted; its
                    ' length, 0 or 1, sets where the remainder starts.
                    If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                        pref_conv = Mid(Track, 1, 1)
                    End If
                    ' A remainder of exactly 10 characters is skipped; any other length, shorter
                    ' or longer, is converted.
                    If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                    Else
                        ' Longer input is converted too. "99999999999" (11 digits) becomes "0"
                        ' followed by "174876E7FF", an 11-character result that the mod_Es step
                        ' below trims back to 10.
                        Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))
                    End If

                Catch ex As Exception
                End Try
            Else

            End If


            ' At this point largo is the length of the whole Track, prefix included, after any hex
            ' rewrite.
            Dim largo As Integer = Len(Track)
            Dim numero_tarjeta As String

            If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                ' Mid from position 2 for largo - 1 characters is everything after the prefix, so
                ' "$0012345678" gives "0012345678".
                numero_tarjeta = Mid(Track, 2, largo - 1)
            Else
                ' A frame with no known prefix is used whole as the card number.
                numero_tarjeta = Track
            End If
            ' largo is recomputed for the card number alone, because the trimming below uses it as
            ' the current length.
            largo = Len(numero_tarjeta)

            ' Only an 11-character card number is trimmed, down to 10 characters; any other
            ' length, and any mod_Es value other than empty or "1", leaves it unchanged.
            If My.Settings.mod_Es = "" Then
                If Len(numero_tarjeta) = 11 Then
                    ' Empty mod_Es drops the first character: "12345678901" becomes "2345678901",
                    ' and the hex result "0174876E7FF" loses its added "0".
                    numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
                End If
            ElseIf My.Settings.mod_Es = "1" Then
                If Len(numero_tarjeta) = 11 Then
                    ' A mod_Es of "1" drops the last character instead: "12345678901" becomes
                    ' "1234567890".
                    numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)
                End If
            End If

            ' The door and menu are not passed as arguments. They are left in puerta4 and
            ' num_menu_term_4 and set before each call to UserIdentifytarjeta4, which receives
            ' only the card number.
            If tt4.Text = "1" Then
                ' Mode 1 always starts from the menu list "0,1,2" and calls identification once.
                num_menu_term_4 = "0,1,2"
                If puerta_encontrada = False Then
                    puerta4 = "4"
                End If

                UserIdentifytarjeta4(numero_tarjeta)

                act_T4.BackColor = Color.White

            ElseIf tt4.Text = "2" Then
                num_menu_term_4 = "0,1,2"

                ' acc_4_ok is cleared before the first call, so a True value left from an earlier
                ' card is not read as this card's result.
                acc_4_ok = False
                If puerta_encontrada = False Then
                    puerta4 = "4"
                End If
                UserIdentifytarjeta4(numero_tarjeta)
                ' A second call is made only when acc_4_ok is True after the first call.
                ' num_menu_term_4 was set to "0,1,2" just before that call, so it reads "0" here
                ' only if it was changed in the meantime; in that case it becomes "0,2,1", and
                ' otherwise the second call sees whatever value is left.
                If acc_4_ok Then
                    If num_menu_term_4 = "0" Then
                        num_menu_term_4 = "0,2,1"
                    End If
                    UserIdentifytarjeta4(numero_tarjeta)
                End If

                act_T4.BackColor = Color.White
            Else

                ' Any other tt4 value: num_menu_term_4 is not reset, so it carries over from
                ' earlier frames, and only a current value of "0" is replaced by "0,2,1" before a
                ' single call.
                If num_menu_term_4 = "0" Then
                    num_menu_term_4 = "0,2,1"
                End If
                UserIdentifytarjeta4(numero_tarjeta)
                act_T4.BackColor = Color.White
            End If

        End If
    End Sub


End Class
