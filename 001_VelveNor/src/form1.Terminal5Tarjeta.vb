' Handles each card frame reported by terminal 5's reader control. Every frame turns the
' terminal's indicator green and adds one to its read counter. A setting then decides what happens
' next: the frame is either written to a tag file with a "5_" marker, or processed for access.
' Access processing picks a door for puerta5 from the frame's first character by scanning fifteen
' door slots assigned to terminal 5. It optionally rewrites the number in hexadecimal, strips the
' prefix, trims 11-character numbers, and calls UserIdentifytarjeta5 once or twice according to
' tt5. The handler and that call work through form-level fields: puerta5, num_menu_term_5,
' acc_5_ok and timeout_t5.
Imports System.Web.HttpUtility
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Management
Imports System.ServiceProcess

Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs once per frame raised by the KBIOMAXctl5 control's OnTrack event. Track is the raw
    ''' frame text: an optional reader code ($, &amp;, * or #) followed by the card number. Track
    ''' may be rewritten in place further down, so the later steps see the converted text rather
    ''' than what the reader sent.
    ''' </summary>
    Private Sub KBIOMAXctl5_OnTrack(ByVal Track As String) Handles KBIOMAXctl5.OnTrack
        ' Green is set on every frame and set back to white at the end of each branch, so the
        ' indicator stays green while this frame is being handled.
        act_T5.BackColor = Color.Green
        ' The label's text doubles as the read counter: it is converted with Int, incremented and
        ' written back as text. Because this runs before the mode check, frames sent to the tag
        ' file are counted too.
        N_e_T5.Text = Int(N_e_T5.Text) + 1

        ' Forces an immediate repaint so the green indicator and the new count appear before the
        ' processing below runs. The form cannot repaint by itself while this handler is
        ' executing.
        Me.Refresh()
        ' Any value other than "1" selects full access processing. A value of "1" sends the frame
        ' to the tag file in the final Else, skipping door lookup, conversion and identification.
        If Not My.Settings.Modo_Archivo_RFID_normal = "1" Then
            ' Starts False for each frame and becomes True only when a door slot matches below. It
            ' later decides whether puerta5 is defaulted to "5".
            Dim puerta_encontrada As Boolean
            ' Reset on every processed frame. Frames diverted to the tag file leave this shared
            ' field unchanged.
            timeout_t5 = 0
            ' Logs the frame before any conversion, so the log keeps what the reader sent even if
            ' Track is rewritten later.
            insertar_notificacion("Terminal 5 Recibio trama OnTrack: " & Track, "1")

            ' When reader control is off, no door is chosen here and puerta_encontrada stays
            ' False. The later branches then either default puerta5 to "5" or keep its previous
            ' value.
            If control_lectores = True Then
                insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")
                ' The first character is taken as the reader code. A frame that starts with none
                ' of the four codes matches no Case below, so no door is selected for it.
                Dim cod_lector = Mid(Track, 1, 1)
                insertar_notificacion("Terminal 5 Recibio trama OnTrack Lector : " & cod_lector, "0")
                If cod_lector = "$" Or cod_lector = "&" Or cod_lector = "*" Or cod_lector = "#" Then
                Else
                End If
                ' Each Case scans door slots 1 to 15 in order. A slot belongs to this terminal
                ' when its ippN text is "5", and its lN value names the reader wired to it: $
                ' wants "1", & wants "2", * wants "3" and # wants "4". The first slot with the
                ' exact reader wins. Only when none matches does a second pass take the first
                ' terminal-5 slot whose value is "0".
                Select Case cod_lector
                    Case "$"
                        ' Example: with ipp3 = "5", l3 = "0" and ipp7 = "5", l7 = "1", a "$" frame
                        ' selects door "7", because the exact-reader pass runs first. An "&" frame
                        ' finds no slot with "2" and falls back to door "3".
                        If ipp1.Text = "5" And l1 = "1" Then
                            puerta5 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "5" And l2 = "1" Then
                            puerta5 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "5" And l3 = "1" Then
                            puerta5 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "5" And l4 = "1" Then
                            puerta5 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "5" And l5 = "1" Then
                            puerta5 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "5" And l6 = "1" Then
                            puerta5 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "5" And l7 = "1" Then
                            puerta5 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "5" And l8 = "1" Then
                            puerta5 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "5" And l9 = "1" Then
                            puerta5 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "5" And l10 = "1" Then
                            puerta5 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "5" And l11 = "1" Then
                            puerta5 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "5" And l12 = "1" Then
                            puerta5 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "5" And l13 = "1" Then
                            puerta5 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "5" And l14 = "1" Then
                            puerta5 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "5" And l15 = "1" Then
                            puerta5 = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "5" And l1 = "0" Then
                            puerta5 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "5" And l2 = "0" Then
                            puerta5 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "5" And l3 = "0" Then
                            puerta5 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "5" And l4 = "0" Then
                            puerta5 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "5" And l5 = "0" Then
                            puerta5 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "5" And l6 = "0" Then
                            puerta5 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "5" And l7 = "0" Then
                            puerta5 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "5" And l8 = "0" Then
                            puerta5 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "5" And l9 = "0" Then
                            puerta5 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "5" And l10 = "0" Then
                            puerta5 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "5" And l11 = "0" Then
                            puerta5 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "5" And l12 = "0" Then
                            puerta5 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "5" And l13 = "0" Then
                            puerta5 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "5" And l14 = "0" Then
                            puerta5 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "5" And l15 = "0" Then
                            puerta5 = "15"
                            puerta_encontrada = True
                        End If
                    ' Same two-pass scan for reader code "&": slots whose lN is "2" first, then
                    ' the "0" fallback.
                    Case "&"
                        If ipp1.Text = "5" And l1 = "2" Then
                            puerta5 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "5" And l2 = "2" Then
                            puerta5 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "5" And l3 = "2" Then
                            puerta5 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "5" And l4 = "2" Then
                            puerta5 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "5" And l5 = "2" Then
                            puerta5 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "5" And l6 = "2" Then
                            puerta5 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "5" And l7 = "2" Then
                            puerta5 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "5" And l8 = "2" Then
                            puerta5 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "5" And l9 = "2" Then
                            puerta5 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "5" And l10 = "2" Then
                            puerta5 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "5" And l11 = "2" Then
                            puerta5 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "5" And l12 = "2" Then
                            puerta5 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "5" And l13 = "2" Then
                            puerta5 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "5" And l14 = "2" Then
                            puerta5 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "5" And l15 = "2" Then
                            puerta5 = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "5" And l1 = "0" Then
                            puerta5 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "5" And l2 = "0" Then
                            puerta5 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "5" And l3 = "0" Then
                            puerta5 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "5" And l4 = "0" Then
                            puerta5 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "5" And l5 = "0" Then
                            puerta5 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "5" And l6 = "0" Then
                            puerta5 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "5" And l7 = "0" Then
                            puerta5 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "5" And l8 = "0" Then
                            puerta5 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "5" And l9 = "0" Then
                            puerta5 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "5" And l10 = "0" Then
                            puerta5 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "5" And l11 = "0" Then
                            puerta5 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "5" And l12 = "0" Then
                            puerta5 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "5" And l13 = "0" Then
                            puerta5 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "5" And l14 = "0" Then
                            puerta5 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "5" And l15 = "0" Then
                            puerta5 = "15"
                            puerta_encontrada = True
                        End If
                    ' Same two-pass scan for "*": slots whose lN is "3" first, then the "0"
                    ' fallback.
                    Case "*"
                        If ipp1.Text = "5" And l1 = "3" Then
                            puerta5 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "5" And l2 = "3" Then
                            puerta5 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "5" And l3 = "3" Then
                            puerta5 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "5" And l4 = "3" Then
                            puerta5 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "5" And l5 = "3" Then
                            puerta5 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "5" And l6 = "3" Then
                            puerta5 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "5" And l7 = "3" Then
                            puerta5 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "5" And l8 = "3" Then
                            puerta5 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "5" And l9 = "3" Then
                            puerta5 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "5" And l10 = "3" Then
                            puerta5 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "5" And l11 = "3" Then
                            puerta5 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "5" And l12 = "3" Then
                            puerta5 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "5" And l13 = "3" Then
                            puerta5 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "5" And l14 = "3" Then
                            puerta5 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "5" And l15 = "3" Then
                            puerta5 = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "5" And l1 = "0" Then
                            puerta5 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "5" And l2 = "0" Then
                            puerta5 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "5" And l3 = "0" Then
                            puerta5 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "5" And l4 = "0" Then
                            puerta5 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "5" And l5 = "0" Then
                            puerta5 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "5" And l6 = "0" Then
                            puerta5 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "5" And l7 = "0" Then
                            puerta5 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "5" And l8 = "0" Then
                            puerta5 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "5" And l9 = "0" Then
                            puerta5 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "5" And l10 = "0" Then
                            puerta5 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "5" And l11 = "0" Then
                            puerta5 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "5" And l12 = "0" Then
                            puerta5 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "5" And l13 = "0" Then
                            puerta5 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "5" And l14 = "0" Then
                            puerta5 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "5" And l15 = "0" Then
                            puerta5 = "15"
                            puerta_encontrada = True
                        End If
                    ' Same two-pass scan for "#": slots whose lN is "4" first, then the "0"
                    ' fallback.
                    Case "#"
                        If ipp1.Text = "5" And l1 = "4" Then
                            puerta5 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "5" And l2 = "4" Then
                            puerta5 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "5" And l3 = "4" Then
                            puerta5 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "5" And l4 = "4" Then
                            puerta5 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "5" And l5 = "4" Then
                            puerta5 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "5" And l6 = "4" Then
                            puerta5 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "5" And l7 = "4" Then
                            puerta5 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "5" And l8 = "4" Then
                            puerta5 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "5" And l9 = "4" Then
                            puerta5 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "5" And l10 = "4" Then
                            puerta5 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "5" And l11 = "4" Then
                            puerta5 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "5" And l12 = "4" Then
                            puerta5 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "5" And l13 = "4" Then
                            puerta5 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "5" And l14 = "4" Then
                            puerta5 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "5" And l15 = "4" Then
                            puerta5 = "15"
                            puerta_encontrada = True
                        ElseIf ipp1.Text = "5" And l1 = "0" Then
                            puerta5 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "5" And l2 = "0" Then
                            puerta5 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "5" And l3 = "0" Then
                            puerta5 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "5" And l4 = "0" Then
                            puerta5 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "5" And l5 = "0" Then
                            puerta5 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "5" And l6 = "0" Then
                            puerta5 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "5" And l7 = "0" Then
                            puerta5 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "5" And l8 = "0" Then
                            puerta5 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "5" And l9 = "0" Then
                            puerta5 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "5" And l10 = "0" Then
                            puerta5 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "5" And l11 = "0" Then
                            puerta5 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "5" And l12 = "0" Then
                            puerta5 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "5" And l13 = "0" Then
                            puerta5 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "5" And l14 = "0" Then
                            puerta5 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "5" And l15 = "0" Then
                            puerta5 = "15"
                            puerta_encontrada = True
                        End If
                End Select
            Else
                ' Only logs the setting. puerta5 is not touched on this path.
                insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
            End If
            ' numero_tarjeta becomes the card number passed to UserIdentifytarjeta5. largo holds
            ' the length of whichever string is currently being cut.
            Dim numero_tarjeta As String
            Dim largo As Integer
            ' With conv_hex_4 = "1", a payload (everything after the reader prefix, or the whole
            ' frame when it has none) that is not exactly 10 characters long is read as a decimal
            ' number. It is rewritten in hexadecimal with a leading "0", and the prefix is kept.
            ' Example: "$123456" becomes "$01E240". A payload that is not a number, or is too
            ' large to convert, makes Hex throw. The Catch then leaves Track as it was.
            If conv_hex_4.Text = "1" Then

                Try
                    Dim pref_conv As String = ""
                    ' Uses the same four prefixes as the stripping step below, so a converted
                    ' frame keeps its prefix and is later cut exactly like an unconverted one.
                    If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                        pref_conv = Mid(Track, 1, 1)
                    End If
                    If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                        'si es igual 10 dejar como esta
                    Else
                        'si es menor convertir y agregar 0
                        Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))

                    End If

                Catch ex As Exception


                End Try

            Else

            End If

            ' Measured after the optional conversion, so it reflects the rewritten frame.
            largo = Len(Track)

            ' Only these four prefixes are stripped; any other first character stays part of the
            ' card number. An empty frame falls to the Else and yields an empty numero_tarjeta.
            If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                ' Keeps every character after the prefix. Example: "$01E240" has length 7, so Mid
                ' from position 2 for 6 characters gives "01E240".
                numero_tarjeta = Mid(Track, 2, largo - 1)
            Else
                ' A frame without one of the four prefixes is used whole, including one that
                ' starts with some other symbol.
                numero_tarjeta = Track

            End If
            ' Recomputed because the trims below depend on the card number's own length, not the
            ' frame's.
            largo = Len(numero_tarjeta)

            ' Only 11-character numbers are trimmed, down to 10. With mod_Es empty, the first
            ' character is dropped: "12345678901" becomes "2345678901". Any other length passes
            ' through unchanged.
            If My.Settings.mod_Es = "" Then
                ' With conv_hex_4 on, an 11-digit decimal payload such as "12345678901" has
                ' already become "02DFDC1C35", which is 10 characters, so this trim does not apply
                ' to it.
                If Len(numero_tarjeta) = 11 Then
                    numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
                End If
            ElseIf My.Settings.mod_Es = "1" Then
                ' With mod_Es = "1", the last character is dropped instead: "12345678901" becomes
                ' "1234567890". Any mod_Es value other than empty or "1" leaves the number as it
                ' is.
                If Len(numero_tarjeta) = 11 Then
                    numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)
                End If
            End If

            ' tt5 selects how the card is identified. "1" makes one call, "2" can make two, and
            ' any other value makes one call after possibly adjusting the menu field.
            If tt5.Text = "1" Then
                ' The "1" and "2" branches both overwrite num_menu_term_5 with "0,1,2" on every
                ' frame, discarding whatever value the field held before.
                num_menu_term_5 = "0,1,2"
                ' With no matching door (reader control off, an unknown prefix, or no slot
                ' assigned), door "5" is used.
                If puerta_encontrada = False Then

                    puerta5 = "5"
                End If

                UserIdentifytarjeta5(numero_tarjeta)
                act_T5.BackColor = Color.White

            ElseIf tt5.Text = "2" Then
                ' Same fixed menu and the same door default as the tt5 = "1" branch.
                num_menu_term_5 = "0,1,2"
                ' Cleared before the first call, so a True read after it is not left over from an
                ' earlier frame.
                acc_5_ok = False
                If puerta_encontrada = False Then
                    puerta5 = "5"
                End If
                UserIdentifytarjeta5(numero_tarjeta)
                ' A second identification happens only when acc_5_ok is True after the first call.
                ' Since the menu field was just set to "0,1,2", the "0" test below can match only
                ' if the field was changed to "0" during the first call.
                If acc_5_ok = True Then
                    If num_menu_term_5 = "0" Then
                        num_menu_term_5 = "0,2,1"
                    End If
                    ' The same card number is passed again, and puerta5 is not recomputed between
                    ' the two calls.
                    UserIdentifytarjeta5(numero_tarjeta)

                End If

                act_T5.BackColor = Color.White
            Else
                ' For any other tt5 value, the menu field is not reset to "0,1,2". It keeps its
                ' earlier value, and only an exact "0" is replaced with "0,2,1".
                If num_menu_term_5 = "0" Then
                    num_menu_term_5 = "0,2,1"
                End If

                ' Unlike the "1" and "2" branches, this branch does not default puerta5 to "5".
                ' When no door was found, it keeps the value left by an earlier frame.
                UserIdentifytarjeta5(numero_tarjeta)
                act_T5.BackColor = Color.White
            End If
        Else
            ' Tag-file mode: the raw, unconverted frame is written with a "5_" marker. Door
            ' lookup, hexadecimal conversion, prefix stripping and identification are all skipped.
            Escribir_Archivo_tag_normal("5_" & Track)
            act_T5.BackColor = Color.White
        End If


    End Sub

End Class
