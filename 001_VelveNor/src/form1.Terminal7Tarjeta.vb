' Handles the raw card frames that the KBIOMAXctl7 control raises for terminal 7. Each frame turns
' the act_T7 indicator green, adds one to the N_e_T7 counter and is then handled in one of two
' ways. In the first, it is written to a file with a "7_" tag. In the second, it is logged, a door
' number for puerta7 is resolved from the frame's first character when control_lectores is on, the
' card digits are optionally converted to hexadecimal, the prefix and an 11th character are
' stripped, and UserIdentifytarjeta7 is called once or twice depending on tt7. The door is chosen
' from the original prefix before any conversion, and puerta7, num_menu_term_7 and acc_7_ok are
' form-level values set here before each identification call.
Imports NITGEN.SDK.NBioBSP
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' Track is the frame exactly as the control delivered it, possibly led by one of the prefix
    ''' characters "$", "&amp;", "*" or "#". The Modo_Archivo_RFID_normal setting is checked first
    ''' and picks the whole path the frame takes.
    ''' </summary>
    Private Sub KBIOMAXctl7_OnTrack(ByVal Track As String) Handles KBIOMAXctl7.OnTrack

        ' The indicator stays green for the whole handling. Every branch that finishes normally
        ' sets it back to white, so a green square that stays lit means the handler has not
        ' completed.
        act_T7.BackColor = Color.Green
        ' The counter goes up on every frame in both modes, before the mode is checked.
        ' N_e_T7.Text must hold a number for Int to accept it.
        N_e_T7.Text = Int(N_e_T7.Text) + 1
        ' The frame is handled synchronously on the UI thread, so the form is repainted here to
        ' show the green indicator and new count before the rest of the work runs.
        Refresh()


        ' Setting value "1" selects the file mode. Any other value, including empty, takes the
        ' identification path below.
        If My.Settings.Modo_Archivo_RFID_normal = "1" Then
            ' The "7_" tag carries the terminal number into the written text. In this mode nothing
            ' else happens: there is no notification, door lookup, card conversion or
            ' identification call.
            Escribir_Archivo_tag_normal("7_" & Track)
            act_T7.BackColor = Color.White
        Else
            ' timeout_t7 is cleared on every frame that takes the identification path, before any
            ' other processing.
            timeout_t7 = 0
            Dim cod_lector As String
            ' The raw frame is logged with "1" as the second argument, while every other
            ' notification in this handler passes "0".
            insertar_notificacion("Terminal 7 Recibio trama OnTrack: " & Track, "1")
            ' The flag starts False and is set only inside the door lookup below. When
            ' control_lectores is off, or the prefix matches no Case, it stays False. Branches "1"
            ' and "2" of tt7 then fall back to door "7".
            Dim puerta_encontrada As Boolean

            ' The door lookup runs only when control_lectores is True. Otherwise puerta7 keeps
            ' whatever value it already held until the tt7 branches below decide.
            If control_lectores = True Then

                ' The flag's value is appended to the message, so the log always reads "True"
                ' here.
                insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")

                ' The first character of the track is the reader prefix. "$", "&", "*" and "#" map
                ' to reader values "1" to "4". Any other character matches no Case, so puerta_encontrada
                ' stays False.
                cod_lector = Mid(Track, 1, 1)
                insertar_notificacion("Terminal 7 Recibio trama OnTrack Lector : " & cod_lector, "0")

                ' Every Case runs the same two-pass search over the fifteen ipp/l pairs, and only
                ' pairs whose ipp text is "7" can match. The first pass wants the l value that
                ' belongs to the prefix. The second pass accepts l value "0". Because it is one
                ' ElseIf chain, the lowest-numbered pair wins within a pass, and any first-pass
                ' match beats every fallback. Example: ipp3 and ipp9 both "7", l3 = "0", l9 = "1",
                ' prefix "$": puerta7 becomes "9", not "3".
                Select Case cod_lector

                    ' Prefix "$" matches an l value of "1" in the first pass.
                    Case "$"
                        'puerta 7 
                        If ipp1.Text = "7" And l1 = "1" Then
                            puerta7 = "1"
                            puerta_encontrada = True

                        ElseIf ipp2.Text = "7" And l2 = "1" Then
                            puerta7 = "2"
                            puerta_encontrada = True

                        ElseIf ipp3.Text = "7" And l3 = "1" Then
                            puerta7 = "3"
                            puerta_encontrada = True

                        ElseIf ipp4.Text = "7" And l4 = "1" Then
                            puerta7 = "4"
                            puerta_encontrada = True

                        ElseIf ipp5.Text = "7" And l5 = "1" Then
                            puerta7 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "7" And l6 = "1" Then
                            puerta7 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "7" And l7 = "1" Then
                            puerta7 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "7" And l8 = "1" Then
                            puerta7 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "7" And l9 = "1" Then
                            puerta7 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "7" And l10 = "1" Then
                            puerta7 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "7" And l11 = "1" Then
                            puerta7 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "7" And l12 = "1" Then
                            puerta7 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "7" And l13 = "1" Then
                            puerta7 = "13"
                            puerta_encontrada = True

                        ElseIf ipp14.Text = "7" And l14 = "1" Then
                            puerta7 = "14"
                            puerta_encontrada = True


                        ElseIf ipp15.Text = "7" And l15 = "1" Then
                            puerta7 = "15"
                            puerta_encontrada = True

                            '---------------------SEGUDO ENTRA

                        ElseIf ipp1.Text = "7" And l1 = "0" Then
                            ' The fallback pass starts here. It is reached only when no pair with
                            ' ipp text "7" has l value "1", and it takes the lowest-numbered pair
                            ' with ipp text "7" and l value "0".
                            puerta7 = "1"
                            puerta_encontrada = True

                        ElseIf ipp2.Text = "7" And l2 = "0" Then
                            puerta7 = "2"
                            puerta_encontrada = True

                        ElseIf ipp3.Text = "7" And l3 = "0" Then
                            puerta7 = "3"
                            puerta_encontrada = True

                        ElseIf ipp4.Text = "7" And l4 = "0" Then
                            puerta7 = "4"
                            puerta_encontrada = True

                        ElseIf ipp5.Text = "7" And l5 = "0" Then
                            puerta7 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "7" And l6 = "0" Then
                            puerta7 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "7" And l7 = "0" Then
                            puerta7 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "7" And l8 = "0" Then
                            puerta7 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "7" And l9 = "0" Then
                            puerta7 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "7" And l10 = "0" Then
                            puerta7 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "7" And l11 = "0" Then
                            puerta7 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "7" And l12 = "0" Then
                            puerta7 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "7" And l13 = "0" Then
                            puerta7 = "13"
                            puerta_encontrada = True

                        ElseIf ipp14.Text = "7" And l14 = "0" Then
                            puerta7 = "14"
                            puerta_encontrada = True


                        ElseIf ipp15.Text = "7" And l15 = "0" Then
                            puerta7 = "15"
                            puerta_encontrada = True

                        End If


                    ' Prefix "&" matches an l value of "2" first, then falls back to "0" exactly
                    ' as the "$" case does.
                    Case "&"

                        'puerta 7 
                        If ipp1.Text = "7" And l1 = "2" Then
                            puerta7 = "1"
                            puerta_encontrada = True

                        ElseIf ipp2.Text = "7" And l2 = "2" Then
                            puerta7 = "2"
                            puerta_encontrada = True

                        ElseIf ipp3.Text = "7" And l3 = "2" Then
                            puerta7 = "3"
                            puerta_encontrada = True

                        ElseIf ipp4.Text = "7" And l4 = "2" Then
                            puerta7 = "4"
                            puerta_encontrada = True

                        ElseIf ipp5.Text = "7" And l5 = "2" Then
                            puerta7 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "7" And l6 = "2" Then
                            puerta7 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "7" And l7 = "2" Then
                            puerta7 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "7" And l8 = "2" Then
                            puerta7 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "7" And l9 = "2" Then
                            puerta7 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "7" And l10 = "2" Then
                            puerta7 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "7" And l11 = "2" Then
                            puerta7 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "7" And l12 = "2" Then
                            puerta7 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "7" And l13 = "2" Then
                            puerta7 = "13"
                            puerta_encontrada = True

                        ElseIf ipp14.Text = "7" And l14 = "2" Then
                            puerta7 = "14"
                            puerta_encontrada = True


                        ElseIf ipp15.Text = "7" And l15 = "2" Then
                            puerta7 = "15"
                            puerta_encontrada = True

                            '---------------------SEGUDO ENTRA

                        ElseIf ipp1.Text = "7" And l1 = "0" Then
                            ' Fallback for "&": reached only when no pair with ipp text "7" has l
                            ' value "2".
                            puerta7 = "1"
                            puerta_encontrada = True

                        ElseIf ipp2.Text = "7" And l2 = "0" Then
                            puerta7 = "2"
                            puerta_encontrada = True

                        ElseIf ipp3.Text = "7" And l3 = "0" Then
                            puerta7 = "3"
                            puerta_encontrada = True

                        ElseIf ipp4.Text = "7" And l4 = "0" Then
                            puerta7 = "4"
                            puerta_encontrada = True

                        ElseIf ipp5.Text = "7" And l5 = "0" Then
                            puerta7 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "7" And l6 = "0" Then
                            puerta7 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "7" And l7 = "0" Then
                            puerta7 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "7" And l8 = "0" Then
                            puerta7 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "7" And l9 = "0" Then
                            puerta7 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "7" And l10 = "0" Then
                            puerta7 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "7" And l11 = "0" Then
                            puerta7 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "7" And l12 = "0" Then
                            puerta7 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "7" And l13 = "0" Then
                            puerta7 = "13"
                            puerta_encontrada = True
                        ElseIf ipp14.Text = "7" And l14 = "0" Then
                            puerta7 = "14"
                            puerta_encontrada = True


                        ElseIf ipp15.Text = "7" And l15 = "0" Then
                            puerta7 = "15"
                            puerta_encontrada = True

                        End If

                    ' Prefix "*" matches an l value of "3" first, then falls back to "0".
                    Case "*"

                        'puerta 7 
                        If ipp1.Text = "7" And l1 = "3" Then
                            puerta7 = "1"
                            puerta_encontrada = True

                        ElseIf ipp2.Text = "7" And l2 = "3" Then
                            puerta7 = "2"
                            puerta_encontrada = True

                        ElseIf ipp3.Text = "7" And l3 = "3" Then
                            puerta7 = "3"
                            puerta_encontrada = True

                        ElseIf ipp4.Text = "7" And l4 = "3" Then
                            puerta7 = "4"
                            puerta_encontrada = True

                        ElseIf ipp5.Text = "7" And l5 = "3" Then
                            puerta7 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "7" And l6 = "3" Then
                            puerta7 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "7" And l7 = "3" Then
                            puerta7 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "7" And l8 = "3" Then
                            puerta7 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "7" And l9 = "3" Then
                            puerta7 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "7" And l10 = "3" Then
                            puerta7 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "7" And l11 = "3" Then
                            puerta7 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "7" And l12 = "3" Then
                            puerta7 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "7" And l13 = "3" Then
                            puerta7 = "13"
                            puerta_encontrada = True

                        ElseIf ipp14.Text = "7" And l14 = "3" Then
                            puerta7 = "14"
                            puerta_encontrada = True


                        ElseIf ipp15.Text = "7" And l15 = "3" Then
                            puerta7 = "15"
                            puerta_encontrada = True

                            '---------------------SEGUDO ENTRA

                        ElseIf ipp1.Text = "7" And l1 = "0" Then
                            ' Fallback for "*": reached only when no pair with ipp text "7" has l
                            ' value "3".
                            puerta7 = "1"
                            puerta_encontrada = True

                        ElseIf ipp2.Text = "7" And l2 = "0" Then
                            puerta7 = "2"
                            puerta_encontrada = True

                        ElseIf ipp3.Text = "7" And l3 = "0" Then
                            puerta7 = "3"
                            puerta_encontrada = True

                        ElseIf ipp4.Text = "7" And l4 = "0" Then
                            puerta7 = "4"
                            puerta_encontrada = True

                        ElseIf ipp5.Text = "7" And l5 = "0" Then
                            puerta7 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "7" And l6 = "0" Then
                            puerta7 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "7" And l7 = "0" Then
                            puerta7 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "7" And l8 = "0" Then
                            puerta7 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "7" And l9 = "0" Then
                            puerta7 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "7" And l10 = "0" Then
                            puerta7 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "7" And l11 = "0" Then
                            puerta7 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "7" And l12 = "0" Then
                            puerta7 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "7" And l13 = "0" Then
                            puerta7 = "13"
                            puerta_encontrada = True

                        ElseIf ipp14.Text = "7" And l14 = "0" Then
                            puerta7 = "14"
                            puerta_encontrada = True


                        ElseIf ipp15.Text = "7" And l15 = "0" Then
                            puerta7 = "15"
                            puerta_encontrada = True

                        End If


                    ' Prefix "#" matches an l value of "4" first, then falls back to "0". If no
                    ' pair has ipp text "7", no branch of any Case assigns, and puerta_encontrada
                    ' stays False.
                    Case "#"

                        'puerta 7 
                        If ipp1.Text = "7" And l1 = "4" Then
                            puerta7 = "1"
                            puerta_encontrada = True

                        ElseIf ipp2.Text = "7" And l2 = "4" Then
                            puerta7 = "2"
                            puerta_encontrada = True

                        ElseIf ipp3.Text = "7" And l3 = "4" Then
                            puerta7 = "3"
                            puerta_encontrada = True

                        ElseIf ipp4.Text = "7" And l4 = "4" Then
                            puerta7 = "4"
                            puerta_encontrada = True

                        ElseIf ipp5.Text = "7" And l5 = "4" Then
                            puerta7 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "7" And l6 = "4" Then
                            puerta7 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "7" And l7 = "4" Then
                            puerta7 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "7" And l8 = "4" Then
                            puerta7 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "7" And l9 = "4" Then
                            puerta7 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "7" And l10 = "4" Then
                            puerta7 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "7" And l11 = "4" Then
                            puerta7 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "7" And l12 = "4" Then
                            puerta7 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "7" And l13 = "4" Then
                            puerta7 = "13"
                            puerta_encontrada = True

                        ElseIf ipp14.Text = "7" And l14 = "4" Then
                            puerta7 = "14"
                            puerta_encontrada = True


                        ElseIf ipp15.Text = "7" And l15 = "4" Then
                            puerta7 = "15"
                            puerta_encontrada = True

                            '---------------------SEGUDO ENTRA

                        ElseIf ipp1.Text = "7" And l1 = "0" Then
                            ' Fallback for "#": reached only when no pair with ipp text "7" has l
                            ' value "4".
                            puerta7 = "1"
                            puerta_encontrada = True

                        ElseIf ipp2.Text = "7" And l2 = "0" Then
                            puerta7 = "2"
                            puerta_encontrada = True

                        ElseIf ipp3.Text = "7" And l3 = "0" Then
                            puerta7 = "3"
                            puerta_encontrada = True

                        ElseIf ipp4.Text = "7" And l4 = "0" Then
                            puerta7 = "4"
                            puerta_encontrada = True

                        ElseIf ipp5.Text = "7" And l5 = "0" Then
                            puerta7 = "5"
                            puerta_encontrada = True
                        ElseIf ipp6.Text = "7" And l6 = "0" Then
                            puerta7 = "6"
                            puerta_encontrada = True
                        ElseIf ipp7.Text = "7" And l7 = "0" Then
                            puerta7 = "7"
                            puerta_encontrada = True
                        ElseIf ipp8.Text = "7" And l8 = "0" Then
                            puerta7 = "8"
                            puerta_encontrada = True
                        ElseIf ipp9.Text = "7" And l9 = "0" Then
                            puerta7 = "9"
                            puerta_encontrada = True
                        ElseIf ipp10.Text = "7" And l10 = "0" Then
                            puerta7 = "10"
                            puerta_encontrada = True
                        ElseIf ipp11.Text = "7" And l11 = "0" Then
                            puerta7 = "11"
                            puerta_encontrada = True
                        ElseIf ipp12.Text = "7" And l12 = "0" Then
                            puerta7 = "12"
                            puerta_encontrada = True
                        ElseIf ipp13.Text = "7" And l13 = "0" Then
                            puerta7 = "13"
                            puerta_encontrada = True

                        ElseIf ipp14.Text = "7" And l14 = "0" Then
                            puerta7 = "14"
                            puerta_encontrada = True


                        ElseIf ipp15.Text = "7" And l15 = "0" Then
                            puerta7 = "15"
                            puerta_encontrada = True

                        End If


                End Select

            Else
                ' With control_lectores off, no door lookup is done, so puerta_encontrada is False
                ' when the tt7 branches run.
                insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")

            End If

            ' Converts the code to hexadecimal unless the part after the reader prefix (the whole
            ' track when it has none) is already 10 characters long. For example, "$12345678"
            ' becomes "$" & "0" & Hex(12345678) = "$0BC614E". If the conversion throws, the exception is swallowed and
            ' Track stays unchanged. The reader prefix was already read above, so this step cannot
            ' change the door choice.
            If conv_hex_4.Text = "1" Then
                Try
                    ' pref_conv stays empty when the track has no known prefix. Then
                    ' Len(pref_conv) + 1 is 1, and the whole track is treated as the number.
                    Dim pref_conv As String = ""
                    If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                        pref_conv = Mid(Track, 1, 1)
                    End If
                    ' The empty Then branch leaves exactly-10-character codes untouched. Any other
                    ' length, shorter or longer, goes to the conversion.
                    If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                    Else
                        ' Hex receives the digits as a string, which Visual Basic converts to a
                        ' number first. Text that is not numeric therefore throws, and the Catch
                        ' leaves Track as it was. With no prefix, "255" becomes "0" & "FF" =
                        ' "0FF".
                        Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))
                    End If

                Catch ex As Exception
                End Try
            End If


            ' Track may have been rewritten by the conversion, so its length is read again here
            ' rather than reused.
            Dim largo As Integer = Len(Track)

            Dim numero_tarjeta As String

            ' This is the same four-character prefix set used for the door lookup. A converted
            ' track still carries its prefix in front, so it is stripped the same way.
            If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then

                ' This takes everything after the first character. An empty Track never reaches
                ' here, because Mid of an empty string returns "" and matches no prefix.
                numero_tarjeta = Mid(Track, 2, largo - 1)
            Else

                numero_tarjeta = Track
            End If

            ' largo now holds the length of the card number without its prefix, for the trims
            ' below.
            largo = Len(numero_tarjeta)

            ' An empty mod_Es drops the first character of an 11-character number. Example:
            ' "01234567890" becomes "1234567890". Numbers of any other length pass through
            ' unchanged.
            If My.Settings.mod_Es = "" Then
                If Len(numero_tarjeta) = 11 Then
                    numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
                End If

            ElseIf My.Settings.mod_Es = "1" Then
                ' mod_Es "1" drops the last character instead: "01234567890" becomes "0123456789".
                ' Any mod_Es value other than "" or "1" leaves the number untouched.
                If Len(numero_tarjeta) = 11 Then
                    numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)
                End If

            End If


            ' tt7 chooses how many identification calls are made and how num_menu_term_7 is
            ' prepared before them.
            If tt7.Text = "1" Then
                ' Mode "1" always resets the menu string to "0,1,2" before the single call,
                ' whatever earlier frames left in it.
                num_menu_term_7 = "0,1,2"
                ' Door "7" is used whenever the lookup above found nothing, whether because
                ' control_lectores is off or because no pair matched.
                If puerta_encontrada = False Then
                    puerta7 = "7"
                End If
                ' This is the only identification call in mode "1". The indicator is reset only
                ' after it returns.
                UserIdentifytarjeta7(numero_tarjeta)
                act_T7.BackColor = Color.White

            ElseIf tt7.Text = "2" Then
                ' Mode "2" starts from the same menu string and default door as mode "1".
                num_menu_term_7 = "0,1,2"
                ' acc_7_ok is cleared before the first call, so a True value afterwards can only
                ' have been set during that call and not left over from an earlier frame.
                acc_7_ok = False
                If puerta_encontrada = False Then
                    puerta7 = "7"
                End If
                UserIdentifytarjeta7(numero_tarjeta)

                ' The second call is made only when acc_7_ok is True after the first one.
                ' Otherwise mode "2" behaves like mode "1".
                If acc_7_ok = True Then
                    ' The menu string is read after the first call. It is rewritten to "0,2,1"
                    ' only if it has become exactly "0". Any other value is passed on unchanged to
                    ' the second call.
                    If num_menu_term_7 = "0" Then
                        num_menu_term_7 = "0,2,1"
                    End If

                    ' The second call gets the same card number and the same puerta7 as the first.
                    ' Only num_menu_term_7 may differ.
                    UserIdentifytarjeta7(numero_tarjeta)

                End If

                ' In mode "2" the indicator is reset only after both calls, or after the single
                ' call when the second is skipped.
                act_T7.BackColor = Color.White

            Else
                ' Any other tt7 value keeps num_menu_term_7 from earlier frames, changing it only
                ' when it is exactly "0". It also never defaults puerta7 to "7", so an unmatched
                ' lookup leaves the previous door in place.
                If num_menu_term_7 = "0" Then
                    num_menu_term_7 = "0,2,1"
                End If

                ' This is a single identification call with the door and menu string as they
                ' stand. The indicator is then reset to white.
                UserIdentifytarjeta7(numero_tarjeta)
                act_T7.BackColor = Color.White
            End If

        End If

    End Sub


End Class
