' Handles card frames from the second reader control, KBIOMAXctl2, on the main form. In file mode
' the raw frame is only written out with a terminal tag. Otherwise an optional leading reader
' symbol chooses the door puerta2 this terminal acts on, and the frame may be rewritten from
' decimal to hex. The card number is then stripped of its symbol, trimmed to length and passed to
' UserIdentifytarjeta2. The handler reads the door boxes ipp1 to ipp15 and role values l1 to l15
' and writes the shared fields puerta2, num_menu_term_2, acc_2_ok and timeout_t2, setting puerta2
' and the menu string before each identification call.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports DxVBLib
Imports System.Net.Mail
Imports System.Management
Imports System.DirectoryServices
Imports System.IO.Ports
Imports System.Threading.Thread
Imports System.Drawing.Color
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised by the KBIOMAXctl2 control with the frame text in Track. The steps run in a fixed
    ''' order: door choice, optional hex rewrite, prefix removal, length trim, then identification.
    ''' Each step reads the Track or numero_tarjeta left by the step before it.
    ''' </summary>
    Private Sub KBIOMAXctl2_OnTrack(ByVal Track As String) Handles KBIOMAXctl2.OnTrack
        ' Green marks a frame being handled on terminal 2; every path through the handler that
        ' runs to its end sets it back to White.
        act_T2.BackColor = Green

        ' The setting is compared as text, so only the exact string "1" selects file mode; any
        ' other value, including empty, runs the full identification path.
        If My.Settings.Modo_Archivo_RFID_normal = "1" Then


            'tecnologia EM 4100

            Escribir_Archivo_tag_normal("2_" & Track)
            ' In file mode the frame is written with the "2_" tag and nothing else happens: no
            ' door choice, no notification, no hex conversion and no identification call, and
            ' timeout_t2 keeps its value.
            act_T2.BackColor = White

        Else

            ' Reset only on this path, once for each frame that goes on to identification, before
            ' anything in the frame is checked.
            timeout_t2 = 0
            ' Logs the raw frame before any prefix stripping or hex conversion, so the
            ' notification keeps the text exactly as the reader sent it.
            insertar_notificacion("Terminal 2 Recibio trama OnTrack: " & Track, "1")

            ' This local Boolean starts False on every event, so it only tells whether this
            ' frame's scan found a door. puerta2 is a shared field and is not reset here, so when
            ' no door is found it keeps an earlier frame's value unless a branch below sets the
            ' default.
            Dim puerta_encontrada As Boolean
            ' control_lectores decides whether the prefix is used to pick a door at all; when
            ' False the whole Select below is skipped.
            If control_lectores = True Then
                insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")

                'inicio
                Dim cod_lector As String
                ' Mid is 1-based and returns an empty string for an empty Track, so an empty frame
                ' matches no Case and no door is chosen.
                cod_lector = Mid(Track, 1, 1)
                insertar_notificacion("Terminal 2 Recibio trama OnTrack Lector : " & cod_lector, "0")
                If cod_lector = "$" Or cod_lector = "&" _
                Or cod_lector = "*" Or cod_lector = "#" Then
                    'EXCELENTE ES UNA TRAMA DE PUERTA....
                Else
                    ' es tag
                End If

                ' The prefix picks the reader role a door must have: "$" needs l = "1", "&" needs
                ' "2", "*" needs "3" and "#" needs "4". Only doors whose ipp box reads "2" (this
                ' terminal) are considered. Each branch first scans doors 1 to 15 for an exact
                ' role match and only then falls back to a door with l = "0" (free access). That
                ' way a dedicated door always beats a free-access door, and among equals the
                ' lowest-numbered door wins. Any other prefix, including a plain tag, leaves
                ' puerta2 untouched and puerta_encontrada False.
                Select Case cod_lector
                    ' Worked example: ipp3 and ipp7 both read "2", with l3 = "0" and l7 = "1". A
                    ' "$" frame then sets puerta2 to "7", because all fifteen role checks run
                    ' before the first free-access check.
                    Case "$" ' Entrada o salida

                        If ipp1.Text = "2" And l1 = "1" Then
                            ' puerta2 holds the door number as text, "1" to "15", and the boxes
                            ' are compared as text too, so a box holding "02" does not count as
                            ' this terminal.
                            puerta2 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "2" And l2 = "1" Then
                            puerta2 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "2" And l3 = "1" Then  'DO7
                            puerta2 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "2" And l4 = "1" Then
                            puerta2 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "2" And l5 = "1" Then
                            puerta2 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "2" And l6 = "1" Then
                            puerta2 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "2" And l7 = "1" Then
                            puerta2 = "7"
                            puerta_encontrada = True

                        ElseIf ipp8.Text = "2" And l8 = "1" Then
                            puerta2 = "8"
                            puerta_encontrada = True

                        ElseIf ipp9.Text = "2" And l9 = "1" Then
                            puerta2 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "2" And l10 = "1" Then
                            puerta2 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "2" And l11 = "1" Then
                            puerta2 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "2" And l12 = "1" Then
                            puerta2 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "2" And l13 = "1" Then
                            puerta2 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "2" And l14 = "1" Then
                            puerta2 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "2" And l15 = "1" Then
                            puerta2 = "15"
                            puerta_encontrada = True




                            'acceso libre
                        ElseIf ipp1.Text = "2" And l1 = "0" Then
                            puerta2 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "2" And l2 = "0" Then
                            puerta2 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "2" And l3 = "0" Then  'DO7
                            puerta2 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "2" And l4 = "0" Then
                            puerta2 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "2" And l5 = "0" Then
                            puerta2 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "2" And l6 = "0" Then
                            puerta2 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "2" And l7 = "0" Then
                            puerta2 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "2" And l8 = "0" Then
                            puerta2 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "2" And l9 = "0" Then
                            puerta2 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "2" And l10 = "0" Then
                            puerta2 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "2" And l11 = "0" Then
                            puerta2 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "2" And l12 = "0" Then
                            puerta2 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "2" And l13 = "0" Then
                            puerta2 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "2" And l14 = "0" Then
                            puerta2 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "2" And l15 = "0" Then
                            puerta2 = "15"
                            puerta_encontrada = True

                        End If
                    ' Same two-pass scan as for "$" but with role "2". A door whose role is "1" is
                    ' never picked by an "&" frame, even when no "2" or "0" door exists;
                    ' puerta_encontrada then stays False.
                    Case "&" ' Entrada o salida

                        If ipp1.Text = "2" And l1 = "2" Then
                            puerta2 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "2" And l2 = "2" Then
                            puerta2 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "2" And l3 = "2" Then  'DO7
                            puerta2 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "2" And l4 = "2" Then
                            puerta2 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "2" And l5 = "2" Then
                            puerta2 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "2" And l6 = "2" Then
                            puerta2 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "2" And l7 = "2" Then
                            puerta2 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "2" And l8 = "2" Then
                            puerta2 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "2" And l9 = "2" Then
                            puerta2 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "2" And l10 = "2" Then
                            puerta2 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "2" And l11 = "2" Then
                            puerta2 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "2" And l12 = "2" Then
                            puerta2 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "2" And l13 = "2" Then
                            puerta2 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "2" And l14 = "2" Then
                            puerta2 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "2" And l15 = "2" Then
                            puerta2 = "15"
                            puerta_encontrada = True


                        ElseIf ipp1.Text = "2" And l1 = "0" Then
                            puerta2 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "2" And l2 = "0" Then
                            puerta2 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "2" And l3 = "0" Then  'DO7
                            puerta2 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "2" And l4 = "0" Then
                            puerta2 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "2" And l5 = "0" Then
                            puerta2 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "2" And l6 = "0" Then
                            puerta2 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "2" And l7 = "0" Then
                            puerta2 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "2" And l8 = "0" Then
                            puerta2 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "2" And l9 = "0" Then
                            puerta2 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "2" And l10 = "0" Then
                            puerta2 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "2" And l11 = "0" Then
                            puerta2 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "2" And l12 = "0" Then
                            puerta2 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "2" And l13 = "0" Then
                            puerta2 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "2" And l14 = "0" Then
                            puerta2 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "2" And l15 = "0" Then
                            puerta2 = "15"
                            puerta_encontrada = True

                        End If

                    ' Example: if the only door on terminal 2 has role "4", a "*" frame finds
                    ' nothing. In tt2 modes "1" and "2" it then falls back to door "2" below.
                    Case "*" ' Entrada

                        If ipp1.Text = "2" And l1 = "3" Then
                            puerta2 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "2" And l2 = "3" Then
                            puerta2 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "2" And l3 = "3" Then  'DO7
                            puerta2 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "2" And l4 = "3" Then
                            puerta2 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "2" And l5 = "3" Then
                            puerta2 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "2" And l6 = "3" Then
                            puerta2 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "2" And l7 = "3" Then
                            puerta2 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "2" And l8 = "3" Then
                            puerta2 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "2" And l9 = "3" Then
                            puerta2 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "2" And l10 = "3" Then
                            puerta2 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "2" And l11 = "3" Then
                            puerta2 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "2" And l12 = "3" Then
                            puerta2 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "2" And l13 = "3" Then
                            puerta2 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "2" And l14 = "3" Then
                            puerta2 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "2" And l15 = "3" Then
                            puerta2 = "15"
                            puerta_encontrada = True


                            'acceso libre
                        ElseIf ipp1.Text = "2" And l1 = "0" Then
                            puerta2 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "2" And l2 = "0" Then
                            puerta2 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "2" And l3 = "0" Then  'DO7
                            puerta2 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "2" And l4 = "0" Then
                            puerta2 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "2" And l5 = "0" Then
                            puerta2 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "2" And l6 = "0" Then
                            puerta2 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "2" And l7 = "0" Then
                            puerta2 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "2" And l8 = "0" Then
                            puerta2 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "2" And l9 = "0" Then
                            puerta2 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "2" And l10 = "0" Then
                            puerta2 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "2" And l11 = "0" Then
                            puerta2 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "2" And l12 = "0" Then
                            puerta2 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "2" And l13 = "0" Then
                            puerta2 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "2" And l14 = "0" Then
                            puerta2 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "2" And l15 = "0" Then
                            puerta2 = "15"
                            puerta_encontrada = True


                        End If

                    ' Only role "4" or "0" qualifies for "#". A door with role "3" next to one
                    ' with role "0" loses to the "0" door here, whatever their numbers.
                    Case "#" ' Entrada

                        If ipp1.Text = "2" And l1 = "4" Then
                            puerta2 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "2" And l2 = "4" Then
                            puerta2 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "2" And l3 = "4" Then  'DO7
                            puerta2 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "2" And l4 = "4" Then
                            puerta2 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "2" And l5 = "4" Then
                            puerta2 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "2" And l6 = "4" Then
                            puerta2 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "2" And l7 = "4" Then
                            puerta2 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "2" And l8 = "4" Then
                            puerta2 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "2" And l9 = "4" Then
                            puerta2 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "2" And l10 = "4" Then
                            puerta2 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "2" And l11 = "4" Then
                            puerta2 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "2" And l12 = "4" Then
                            puerta2 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "2" And l13 = "4" Then
                            puerta2 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "2" And l14 = "4" Then
                            puerta2 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "2" And l15 = "4" Then
                            puerta2 = "15"
                            puerta_encontrada = True


                            'acceso libre
                        ElseIf ipp1.Text = "2" And l1 = "0" Then
                            puerta2 = "1"
                            puerta_encontrada = True
                        ElseIf ipp2.Text = "2" And l2 = "0" Then
                            puerta2 = "2"
                            puerta_encontrada = True
                        ElseIf ipp3.Text = "2" And l3 = "0" Then  'DO7
                            puerta2 = "3"
                            puerta_encontrada = True
                        ElseIf ipp4.Text = "2" And l4 = "0" Then
                            puerta2 = "4"
                            puerta_encontrada = True
                        ElseIf ipp5.Text = "2" And l5 = "0" Then
                            puerta2 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "2" And l6 = "0" Then
                            puerta2 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "2" And l7 = "0" Then
                            puerta2 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "2" And l8 = "0" Then
                            puerta2 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "2" And l9 = "0" Then
                            puerta2 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "2" And l10 = "0" Then
                            puerta2 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "2" And l11 = "0" Then
                            puerta2 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "2" And l12 = "0" Then
                            puerta2 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "2" And l13 = "0" Then
                            puerta2 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "2" And l14 = "0" Then
                            puerta2 = "14"
                            puerta_encontrada = True
                        ElseIf ipp15.Text = "2" And l15 = "0" Then
                            puerta2 = "15"
                            puerta_encontrada = True
                        End If
                End Select
                'fin
            Else
                ' With reader control off puerta_encontrada stays False, so modes "1" and "2" fall
                ' back to door "2".
                insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
            End If
            ' The hex rewrite runs whether or not reader control is on, and after the door scan,
            ' so the reader symbol it keeps is not read again for door choice.
            If conv_hex_2.Text = "1" Then

                ' A failed conversion leaves Track as it was, because the assignment only happens
                ' after Hex returns.
                Try

                    ' pref_conv stays empty for a frame with no reader symbol, so Len(pref_conv)
                    ' is 0 and the whole frame is treated as the number.
                    Dim pref_conv As String = ""
                    If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                        pref_conv = Mid(Track, 1, 1)
                    End If
                    ' A number part of exactly ten characters is left unconverted. For example
                    ' "$0001234567" is kept as it is, while "$1234567" (seven digits) becomes
                    ' "$012D687".
                    If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                    Else

                        ' Keeps the reader prefix as is and converts the rest from decimal to
                        ' hex with a leading "0". For example "$12345678" becomes "$0BC614E".
                        ' Anything after the prefix that is empty or non-numeric makes
                        ' Hex throw; the exception is swallowed and Track is used unchanged.
                        Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))

                    End If
                Catch p As System.Exception
                End Try
            Else

            End If

            ' largo first holds the full frame length for the prefix removal, then is reassigned
            ' to the stripped number's length for the trims.
            Dim largo As Integer
            Dim numero_tarjeta As String
            largo = Len(Track)

            ' Only the first character is checked, with the same four symbols as the door scan. A
            ' frame like "$$123" therefore keeps one "$" in numero_tarjeta.
            If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                ' Takes everything after the first character. For a frame that is just "$", largo
                ' - 1 is 0 and numero_tarjeta becomes empty.
                numero_tarjeta = Mid(Track, 2, largo - 1)
            Else
                numero_tarjeta = Track
            End If

            ' Recomputed so the trims below measure the number without its symbol; an 11-character
            ' number with a symbol arrives as a 12-character frame.
            largo = Len(numero_tarjeta)

            ' mod_Es picks which end of an 11-character number is dropped. Any other setting
            ' value, or any other length, leaves numero_tarjeta unchanged.
            If My.Settings.mod_Es = "" Then

                If Len(numero_tarjeta) = 11 Then
                    ' Example: "01234567890" becomes "1234567890", with the first character
                    ' dropped.
                    numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
                End If

            ElseIf My.Settings.mod_Es = "1" Then

                If Len(numero_tarjeta) = 11 Then
                    ' Example: "01234567890" becomes "0123456789", with the last character
                    ' dropped.
                    numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)
                End If

            End If

            ' tt2 selects the identification flow. "1" is a single pass. "2" is an in/out sequence
            ' that may call UserIdentifytarjeta2 twice. Any other value is a single pass that
            ' keeps num_menu_term_2 and puerta2 as they are.
            If tt2.Text = "1" Then
                ' Written before every mode "1" call, so a menu value left by an earlier frame
                ' never carries over in this mode.
                num_menu_term_2 = "0,1,2"
                ' The default door "2" applies only when the scan found nothing, including
                ' whenever reader control is off; a door found by the scan is kept.
                If puerta_encontrada = False Then
                    puerta2 = "2"
                End If
                ' The card number passed here has no leading reader symbol when the frame had
                ' exactly one. The door and menu choices travel in puerta2 and num_menu_term_2,
                ' not as arguments.
                UserIdentifytarjeta2(numero_tarjeta)
                act_T2.BackColor = White
            ElseIf tt2.Text = "2" Then 'control accesos in/out

                num_menu_term_2 = "0,1,2" ' SE COLOCOA 0,1,2 por que la ip de la puesrta se toma inmeditamente aqui no hay selector de puerta
                ' Cleared before the first call, so the second pass below depends only on a True
                ' set during this frame's first call.
                acc_2_ok = False
                If puerta_encontrada = False Then
                    puerta2 = "2"
                End If
                UserIdentifytarjeta2(numero_tarjeta)
                ' The same card is identified a second time only when acc_2_ok is True after the
                ' first call.
                If acc_2_ok = True Then
                    ' The menu string was set to "0,1,2" before the first call, so it reads "0"
                    ' here only if that call changed it. It is then switched to "0,2,1"; otherwise
                    ' the second call gets whatever the first left.
                    If num_menu_term_2 = "0" Then
                        num_menu_term_2 = "0,2,1"
                    End If
                    ' Uses the same numero_tarjeta and puerta2 as the first call; puerta2 is not
                    ' defaulted again here.
                    UserIdentifytarjeta2(numero_tarjeta)
                End If
                act_T2.BackColor = White


            Else
                ' Unlike modes "1" and "2", this branch neither resets the menu string nor
                ' defaults puerta2. Both carry over from earlier frames unless the door scan set
                ' puerta2 for this one.
                If num_menu_term_2 = "0" Then
                    num_menu_term_2 = "0,2,1"
                End If
                ' Runs once, with the menu string switched to "0,2,1" only when it was exactly
                ' "0".
                UserIdentifytarjeta2(numero_tarjeta)
                act_T2.BackColor = White
            End If

        End If

    End Sub

End Class
