' Handles the two event streams of terminal 9's KBIOMAXctl9 control on the main form: card frames
' through OnTrack and key presses through OnKey. OnTrack logs the frame and, when reader control
' is on, works out which of fifteen doors the reader belongs to. It then normalizes the card
' number and passes it to UserIdentifytarjeta9 once or twice, depending on the mode shown in tt9.
' OnKey runs a menu state machine whose state lives in num_menu_term_9 as comma-separated strings
' such as "0,1,2,1", and draws each screen as two lines through WriteDisplay. Both handlers read
' and write puerta9 and num_menu_term_9, so a card read can reuse the door and state the keypad
' left when OnTrack does not overwrite them.
Imports System
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Security.Cryptography
Imports NITGEN.SDK.NBioBSP
Imports NITGEN.SDK.NBioBSP.NBioAPI
Imports MySql.Data.MySqlClient
Imports DxVBLib
Imports System.Data.Odbc
Imports System.Threading.Thread
Imports System.DirectoryServices

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per card frame. The frame is logged, a door may be resolved into puerta9, and the
    ''' number is optionally hex-converted, stripped of its reader character and trimmed from 11 to
    ''' 10 characters by setting. It is then identified according to tt9. puerta_encontrada starts
    ''' False, as every Boolean local does, and only the reader Select below can set it.
    ''' </summary>
    Private Sub KBIOMAXctl9_OnTrack(ByVal Track As String) Handles KBIOMAXctl9.OnTrack
        ' The counter is reset on every frame before any parsing, so the reset happens even when
        ' the later conversion fails.
        timeout_t4 = 0
        ' Every raw frame is logged with level "1" before any change is made to it; the other
        ' notifications in this handler use level "0".
        insertar_notificacion("Terminal 9 Recibio trama OnTrack: " & Track, "1")
        Dim puerta_encontrada As Boolean
        Dim cod_lector As String

        ' With reader control off, no door is resolved here. puerta_encontrada stays False, so modes 1
        ' and 2 fall back to door 9, and any other mode keeps whatever puerta9 held before.
        If control_lectores = True Then
            insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")
            ' The first character of the frame identifies the physical reader: $ is reader 1, & is
            ' 2, * is 3 and # is 4. Any other character matches no case and leaves puerta_encontrada
            ' False.
            cod_lector = Mid(Track, 1, 1)
            ' When Track is empty, cod_lector is the empty string too and matches none of the four
            ' cases below.
            insertar_notificacion("Terminal 9 Recibio trama OnTrack Lector : " & cod_lector, "0")

            ' Each reader case runs two passes over doors 1 to 15. The first pass looks for a door
            ' whose ipp box shows "9" and whose l value equals the reader's number. Only if none
            ' matches does the second pass accept a door showing "9" with l value "0". Example:
            ' ipp3 = "9", l3 = "0", ipp7 = "9", l7 = "1". A "$" frame picks door 7 in the first
            ' pass, while an "&" frame falls to the second pass and picks door 3.
            Select Case cod_lector
                Case "$"
                    ' puerta9 receives the door number as text, "1" to "15", from the index of the
                    ' first matching ipp box. The order of the ElseIf chain sets priority, so the
                    ' lowest index wins when several doors match.
                    If ipp1.Text = "9" And l1 = "1" Then 'Lector 1
                        puerta9 = "1" : puerta_encontrada = True
                    ElseIf ipp2.Text = "9" And l2 = "1" Then
                        puerta9 = "2" : puerta_encontrada = True
                    ElseIf ipp3.Text = "9" And l3 = "1" Then
                        puerta9 = "3" : puerta_encontrada = True
                    ElseIf ipp4.Text = "9" And l4 = "1" Then
                        puerta9 = "4" : puerta_encontrada = True
                    ElseIf ipp5.Text = "9" And l5 = "1" Then
                        puerta9 = "5" : puerta_encontrada = True
                    ElseIf ipp6.Text = "9" And l6 = "1" Then
                        puerta9 = "6" : puerta_encontrada = True
                    ElseIf ipp7.Text = "9" And l7 = "1" Then
                        puerta9 = "7" : puerta_encontrada = True
                    ElseIf ipp8.Text = "9" And l8 = "1" Then
                        puerta9 = "8" : puerta_encontrada = True

                    ElseIf ipp9.Text = "9" And l9 = "1" Then 'Lector 2
                        puerta9 = "9" : puerta_encontrada = True
                    ElseIf ipp10.Text = "9" And l10 = "1" Then
                        puerta9 = "10" : puerta_encontrada = True
                    ElseIf ipp11.Text = "9" And l11 = "1" Then
                        puerta9 = "11" : puerta_encontrada = True
                    ElseIf ipp12.Text = "9" And l12 = "1" Then
                        puerta9 = "12" : puerta_encontrada = True
                    ElseIf ipp13.Text = "9" And l13 = "1" Then
                        puerta9 = "13" : puerta_encontrada = True
                    ElseIf ipp14.Text = "9" And l14 = "1" Then
                        puerta9 = "14" : puerta_encontrada = True
                    ElseIf ipp15.Text = "9" And l15 = "1" Then
                        puerta9 = "15" : puerta_encontrada = True

                    ElseIf ipp1.Text = "9" And l1 = "0" Then 'Lector 1
                        puerta9 = "1" : puerta_encontrada = True
                    ElseIf ipp2.Text = "9" And l2 = "0" Then
                        puerta9 = "2" : puerta_encontrada = True
                    ElseIf ipp3.Text = "9" And l3 = "0" Then
                        puerta9 = "3" : puerta_encontrada = True
                    ElseIf ipp4.Text = "9" And l4 = "0" Then
                        puerta9 = "4" : puerta_encontrada = True
                    ElseIf ipp5.Text = "9" And l5 = "0" Then
                        puerta9 = "5" : puerta_encontrada = True
                    ElseIf ipp6.Text = "9" And l6 = "0" Then
                        puerta9 = "6" : puerta_encontrada = True
                    ElseIf ipp7.Text = "9" And l7 = "0" Then
                        puerta9 = "7" : puerta_encontrada = True
                    ElseIf ipp8.Text = "9" And l8 = "0" Then
                        puerta9 = "8" : puerta_encontrada = True

                    ElseIf ipp9.Text = "9" And l9 = "0" Then 'Lector 2
                        puerta9 = "9" : puerta_encontrada = True
                    ElseIf ipp10.Text = "9" And l10 = "0" Then
                        puerta9 = "10" : puerta_encontrada = True
                    ElseIf ipp11.Text = "9" And l11 = "0" Then
                        puerta9 = "11" : puerta_encontrada = True
                    ElseIf ipp12.Text = "9" And l12 = "0" Then
                        puerta9 = "12" : puerta_encontrada = True
                    ElseIf ipp13.Text = "9" And l13 = "0" Then
                        puerta9 = "13" : puerta_encontrada = True
                    ElseIf ipp14.Text = "9" And l14 = "0" Then
                        puerta9 = "14" : puerta_encontrada = True
                    ElseIf ipp15.Text = "9" And l15 = "0" Then
                        puerta9 = "15" : puerta_encontrada = True
                    End If

                ' Same two-pass search as for "$", keyed on an l value of "2" first and "0"
                ' second. Example: with ipp2 and ipp5 showing "9", l2 = "0" and l5 = "2", an "&"
                ' frame sets puerta9 to "5". A "$" frame reaches the second pass instead and sets
                ' "2".
                Case "&"
                    If ipp1.Text = "9" And l1 = "2" Then 'Lector 1
                        puerta9 = "1" : puerta_encontrada = True
                    ElseIf ipp2.Text = "9" And l2 = "2" Then
                        puerta9 = "2" : puerta_encontrada = True
                    ElseIf ipp3.Text = "9" And l3 = "2" Then
                        puerta9 = "3" : puerta_encontrada = True
                    ElseIf ipp4.Text = "9" And l4 = "2" Then
                        puerta9 = "4" : puerta_encontrada = True
                    ElseIf ipp5.Text = "9" And l5 = "2" Then
                        puerta9 = "5" : puerta_encontrada = True
                    ElseIf ipp6.Text = "9" And l6 = "2" Then
                        puerta9 = "6" : puerta_encontrada = True
                    ElseIf ipp7.Text = "9" And l7 = "2" Then
                        puerta9 = "7" : puerta_encontrada = True
                    ElseIf ipp8.Text = "9" And l8 = "2" Then
                        puerta9 = "8" : puerta_encontrada = True

                    ElseIf ipp9.Text = "9" And l9 = "2" Then 'Lector 2
                        puerta9 = "9" : puerta_encontrada = True
                    ElseIf ipp10.Text = "9" And l10 = "2" Then
                        puerta9 = "10" : puerta_encontrada = True
                    ElseIf ipp11.Text = "9" And l11 = "2" Then
                        puerta9 = "11" : puerta_encontrada = True
                    ElseIf ipp12.Text = "9" And l12 = "2" Then
                        puerta9 = "12" : puerta_encontrada = True
                    ElseIf ipp13.Text = "9" And l13 = "2" Then
                        puerta9 = "13" : puerta_encontrada = True
                    ElseIf ipp14.Text = "9" And l14 = "2" Then
                        puerta9 = "14" : puerta_encontrada = True
                    ElseIf ipp15.Text = "9" And l15 = "2" Then
                        puerta9 = "15" : puerta_encontrada = True

                    ElseIf ipp1.Text = "9" And l1 = "0" Then 'Lector 1
                        puerta9 = "1" : puerta_encontrada = True
                    ElseIf ipp2.Text = "9" And l2 = "0" Then
                        puerta9 = "2" : puerta_encontrada = True
                    ElseIf ipp3.Text = "9" And l3 = "0" Then
                        puerta9 = "3" : puerta_encontrada = True
                    ElseIf ipp4.Text = "9" And l4 = "0" Then
                        puerta9 = "4" : puerta_encontrada = True
                    ElseIf ipp5.Text = "9" And l5 = "0" Then
                        puerta9 = "5" : puerta_encontrada = True
                    ElseIf ipp6.Text = "9" And l6 = "0" Then
                        puerta9 = "6" : puerta_encontrada = True
                    ElseIf ipp7.Text = "9" And l7 = "0" Then
                        puerta9 = "7" : puerta_encontrada = True
                    ElseIf ipp8.Text = "9" And l8 = "0" Then
                        puerta9 = "8" : puerta_encontrada = True

                    ElseIf ipp9.Text = "9" And l9 = "0" Then 'Lector 2
                        puerta9 = "9" : puerta_encontrada = True
                    ElseIf ipp10.Text = "9" And l10 = "0" Then
                        puerta9 = "10" : puerta_encontrada = True
                    ElseIf ipp11.Text = "9" And l11 = "0" Then
                        puerta9 = "11" : puerta_encontrada = True
                    ElseIf ipp12.Text = "9" And l12 = "0" Then
                        puerta9 = "12" : puerta_encontrada = True
                    ElseIf ipp13.Text = "9" And l13 = "0" Then
                        puerta9 = "13" : puerta_encontrada = True
                    ElseIf ipp14.Text = "9" And l14 = "0" Then
                        puerta9 = "14" : puerta_encontrada = True
                    ElseIf ipp15.Text = "9" And l15 = "0" Then
                        puerta9 = "15" : puerta_encontrada = True
                    End If
                ' Same two-pass search, keyed on an l value of "3" first and then "0".
                Case "*"

                    If ipp1.Text = "9" And l1 = "3" Then 'Lector 1
                        puerta9 = "1" : puerta_encontrada = True
                    ElseIf ipp2.Text = "9" And l2 = "3" Then
                        puerta9 = "2" : puerta_encontrada = True
                    ElseIf ipp3.Text = "9" And l3 = "3" Then
                        puerta9 = "3" : puerta_encontrada = True
                    ElseIf ipp4.Text = "9" And l4 = "3" Then
                        puerta9 = "4" : puerta_encontrada = True
                    ElseIf ipp5.Text = "9" And l5 = "3" Then
                        puerta9 = "5" : puerta_encontrada = True
                    ElseIf ipp6.Text = "9" And l6 = "3" Then
                        puerta9 = "6" : puerta_encontrada = True
                    ElseIf ipp7.Text = "9" And l7 = "3" Then
                        puerta9 = "7" : puerta_encontrada = True
                    ElseIf ipp8.Text = "9" And l8 = "3" Then
                        puerta9 = "8" : puerta_encontrada = True

                    ElseIf ipp9.Text = "9" And l9 = "3" Then 'Lector 2
                        puerta9 = "9" : puerta_encontrada = True
                    ElseIf ipp10.Text = "9" And l10 = "3" Then
                        puerta9 = "10" : puerta_encontrada = True
                    ElseIf ipp11.Text = "9" And l11 = "3" Then
                        puerta9 = "11" : puerta_encontrada = True
                    ElseIf ipp12.Text = "9" And l12 = "3" Then
                        puerta9 = "12" : puerta_encontrada = True
                    ElseIf ipp13.Text = "9" And l13 = "3" Then
                        puerta9 = "13" : puerta_encontrada = True
                    ElseIf ipp14.Text = "9" And l14 = "3" Then
                        puerta9 = "14" : puerta_encontrada = True
                    ElseIf ipp15.Text = "9" And l15 = "3" Then
                        puerta9 = "15" : puerta_encontrada = True

                    ElseIf ipp1.Text = "9" And l1 = "0" Then 'Lector 1
                        puerta9 = "1" : puerta_encontrada = True
                    ElseIf ipp2.Text = "9" And l2 = "0" Then
                        puerta9 = "2" : puerta_encontrada = True
                    ElseIf ipp3.Text = "9" And l3 = "0" Then
                        puerta9 = "3" : puerta_encontrada = True
                    ElseIf ipp4.Text = "9" And l4 = "0" Then
                        puerta9 = "4" : puerta_encontrada = True
                    ElseIf ipp5.Text = "9" And l5 = "0" Then
                        puerta9 = "5" : puerta_encontrada = True
                    ElseIf ipp6.Text = "9" And l6 = "0" Then
                        puerta9 = "6" : puerta_encontrada = True
                    ElseIf ipp7.Text = "9" And l7 = "0" Then
                        puerta9 = "7" : puerta_encontrada = True
                    ElseIf ipp8.Text = "9" And l8 = "0" Then
                        puerta9 = "8" : puerta_encontrada = True

                    ElseIf ipp9.Text = "9" And l9 = "0" Then 'Lector 2
                        puerta9 = "9" : puerta_encontrada = True
                    ElseIf ipp10.Text = "9" And l10 = "0" Then
                        puerta9 = "10" : puerta_encontrada = True
                    ElseIf ipp11.Text = "9" And l11 = "0" Then
                        puerta9 = "11" : puerta_encontrada = True
                    ElseIf ipp12.Text = "9" And l12 = "0" Then
                        puerta9 = "12" : puerta_encontrada = True
                    ElseIf ipp13.Text = "9" And l13 = "0" Then
                        puerta9 = "13" : puerta_encontrada = True
                    ElseIf ipp14.Text = "9" And l14 = "0" Then
                        puerta9 = "14" : puerta_encontrada = True
                    ElseIf ipp15.Text = "9" And l15 = "0" Then
                        puerta9 = "15" : puerta_encontrada = True
                    End If
                ' Same two-pass search, keyed on an l value of "4" first and then "0".
                Case "#"

                    If ipp1.Text = "9" And l1 = "4" Then 'Lector 1
                        puerta9 = "1" : puerta_encontrada = True
                    ElseIf ipp2.Text = "9" And l2 = "4" Then
                        puerta9 = "2" : puerta_encontrada = True
                    ElseIf ipp3.Text = "9" And l3 = "4" Then
                        puerta9 = "3" : puerta_encontrada = True
                    ElseIf ipp4.Text = "9" And l4 = "4" Then
                        puerta9 = "4" : puerta_encontrada = True
                    ElseIf ipp5.Text = "9" And l5 = "4" Then
                        puerta9 = "5" : puerta_encontrada = True
                    ElseIf ipp6.Text = "9" And l6 = "4" Then
                        puerta9 = "6" : puerta_encontrada = True
                    ElseIf ipp7.Text = "9" And l7 = "4" Then
                        puerta9 = "7" : puerta_encontrada = True
                    ElseIf ipp8.Text = "9" And l8 = "4" Then
                        puerta9 = "8" : puerta_encontrada = True

                    ElseIf ipp9.Text = "9" And l9 = "4" Then 'Lector 2
                        puerta9 = "9" : puerta_encontrada = True
                    ElseIf ipp10.Text = "9" And l10 = "4" Then
                        puerta9 = "10" : puerta_encontrada = True
                    ElseIf ipp11.Text = "9" And l11 = "4" Then
                        puerta9 = "11" : puerta_encontrada = True
                    ElseIf ipp12.Text = "9" And l12 = "4" Then
                        puerta9 = "12" : puerta_encontrada = True
                    ElseIf ipp13.Text = "9" And l13 = "4" Then
                        puerta9 = "13" : puerta_encontrada = True
                    ElseIf ipp14.Text = "9" And l14 = "4" Then
                        puerta9 = "14" : puerta_encontrada = True
                    ElseIf ipp15.Text = "9" And l15 = "4" Then
                        puerta9 = "15" : puerta_encontrada = True

                    ElseIf ipp1.Text = "9" And l1 = "0" Then 'Lector 1
                        puerta9 = "1" : puerta_encontrada = True
                    ElseIf ipp2.Text = "9" And l2 = "0" Then
                        puerta9 = "2" : puerta_encontrada = True
                    ElseIf ipp3.Text = "9" And l3 = "0" Then
                        puerta9 = "3" : puerta_encontrada = True
                    ElseIf ipp4.Text = "9" And l4 = "0" Then
                        puerta9 = "4" : puerta_encontrada = True
                    ElseIf ipp5.Text = "9" And l5 = "0" Then
                        puerta9 = "5" : puerta_encontrada = True
                    ElseIf ipp6.Text = "9" And l6 = "0" Then
                        puerta9 = "6" : puerta_encontrada = True
                    ElseIf ipp7.Text = "9" And l7 = "0" Then
                        puerta9 = "7" : puerta_encontrada = True
                    ElseIf ipp8.Text = "9" And l8 = "0" Then
                        puerta9 = "8" : puerta_encontrada = True

                    ElseIf ipp9.Text = "9" And l9 = "0" Then 'Lector 2
                        puerta9 = "9" : puerta_encontrada = True
                    ElseIf ipp10.Text = "9" And l10 = "0" Then
                        puerta9 = "10" : puerta_encontrada = True
                    ElseIf ipp11.Text = "9" And l11 = "0" Then
                        puerta9 = "11" : puerta_encontrada = True
                    ElseIf ipp12.Text = "9" And l12 = "0" Then
                        puerta9 = "12" : puerta_encontrada = True
                    ElseIf ipp13.Text = "9" And l13 = "0" Then
                        puerta9 = "13" : puerta_encontrada = True
                    ElseIf ipp14.Text = "9" And l14 = "0" Then
                        puerta9 = "14" : puerta_encontrada = True
                    ElseIf ipp15.Text = "9" And l15 = "0" Then
                        puerta9 = "15" : puerta_encontrada = True
                    End If
            End Select

        Else
            ' With the parameter off, only a notification is written. The door decision is left to
            ' the tt9 dispatch at the end of the handler.
            insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
        End If

        ' Optional conversion of a decimal card number to hex. It is skipped when the number is
        ' already 10 characters after the reader prefix (the whole frame when it has none).
        If conv_hex_4.Text = "1" Then
            ' The whole conversion sits inside Try, so any failure keeps the frame as received and
            ' processing continues with it.
            Try
                Dim pref_conv As String = ""
                ' pref_conv holds the reader character or stays empty. Its length, 0 or 1, sets
                ' where the number starts for both the length test and the conversion.
                If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
                    pref_conv = Mid(Track, 1, 1)
                End If
                ' The empty Then branch is the skip case. Example: "$0001234567" has a
                ' 10-character remainder and passes on unconverted, while "$1234567" has 7
                ' characters and goes to Hex.
                If Len(Mid(Track, Len(pref_conv) + 1)) = 10 Then
                Else
                    ' The reader prefix is kept, and a "0" is put in front of the hex digits.
                    ' Example: "$12345678" becomes "$0BC614E".
                    ' A non-numeric or empty remainder makes Hex throw, and the catch leaves Track
                    ' unchanged.
                    Track = pref_conv & "0" & Hex(Mid(Track, Len(pref_conv) + 1))
                End If
            Catch ex As Exception
                ' probablemente error al leer STR
            End Try
        Else
            ' no transformar nada
        End If

        ' largo is measured after any hex conversion, so it matches the Track that is actually
        ' split below.
        Dim largo As Integer = Len(Track)
        Dim numero_tarjeta As String
        If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
            ' Mid from position 2 for largo - 1 characters takes everything after the reader
            ' character. Example: "$0BC614E", 8 characters, gives "0BC614E".
            numero_tarjeta = Mid(Track, 2, largo - 1)
        Else                                                                                'respuesta a lector que no devuelve caracter
            numero_tarjeta = Track
        End If

        ' largo is reused for the stripped number, so the trims below work on its own length.
        largo = Len(numero_tarjeta)
        ' My.Settings.mod_Es chooses how an 11-character number is cut to 10. An empty setting
        ' drops the first character, "1" drops the last, and any other value leaves the number
        ' alone. Numbers of any other length pass through untouched. Example: "01234567890"
        ' becomes "1234567890" with an empty setting and "0123456789" with "1".
        If My.Settings.mod_Es = "" Then
            If Len(numero_tarjeta) = 11 Then
                numero_tarjeta = Mid(numero_tarjeta, 2, largo - 1)
            End If
        ElseIf My.Settings.mod_Es = "1" Then
            If Len(numero_tarjeta) = 11 Then
                numero_tarjeta = Mid(numero_tarjeta, 1, largo - 1)
            End If
        End If

        ' tt9 selects how the card is identified. Modes "1" and "2" force state "0,1,2" and use
        ' door 9 when no reader mapping matched. Any other mode keeps whatever puerta9 already
        ' holds and replaces only an idle state "0".
        If tt9.Text = "1" Then
            num_menu_term_9 = "0,1,2"
            If puerta_encontrada = False Then
                ' Door 9 is the default only when the search above found nothing, which includes
                ' every frame handled while reader control is off.
                puerta9 = "9"
            End If
            ' Mode "1" makes a single identification call with the card number as normalized
            ' above.
            UserIdentifytarjeta9(numero_tarjeta)
        ElseIf tt9.Text = "2" Then
            num_menu_term_9 = "0,1,2"
            ' acc_9_ok is cleared before the first call, so only a True set during this call can
            ' trigger the second identification below.
            acc_9_ok = False
            If puerta_encontrada = False Then
                puerta9 = "9"
            End If

            UserIdentifytarjeta9(numero_tarjeta)
            ' A second UserIdentifytarjeta9 call follows whenever the first one set acc_9_ok.
            ' Before it, a state of "0" is changed to "0,2,1", so the second call never starts
            ' from the idle state.
            If acc_9_ok = True Then
                If num_menu_term_9 = "0" Then
                    num_menu_term_9 = "0,2,1"
                End If
                UserIdentifytarjeta9(numero_tarjeta)
            End If
        Else
            ' In other modes the existing state is kept unless it is the idle "0", which becomes
            ' "0,2,1" before the single call.
            If num_menu_term_9 = "0" Then
                num_menu_term_9 = "0,2,1"
            End If
            UserIdentifytarjeta9(numero_tarjeta)
        End If

    End Sub

    ' Keypad of terminal 9, as KBIOMAXctl10_OnKey for terminal 10 (its display restored by Timer15).
    Private Sub KBIOMAXctl9_OnKey(ByVal Key As String) Handles KBIOMAXctl9.OnKey
        ' Every key press clears the inactivity counters and stops Timer15. Branches that end a
        ' flow turn Timer15 back on.
        timeout_t9 = 0
        Timer15.Enabled = False
        w9 = 0
        'Inupt handler for Prochip KBIOMAXctl control
        Dim MyByte As Byte
        ' s is the first display line and l the second; every screen goes to the device as the
        ' single string s & l.
        Dim s, l As String

        ' s2 is declared anew on every key press, so the asterisk mask built from it always starts
        ' empty and ends with one star per password character.
        Dim s1, s2 As String
        ' i_aa and contador hold password lengths for the mask loops, and aa is their loop index.
        Dim i_aa As Integer
        Dim contador As Integer
        Dim aa As Integer

        ' mala_huella serves as the asterisk mask for state "0,2,2,2", as s2 does for the other
        ' password states.
        Dim mala_huella As String

        ' The shortcut layer applies only when tt9 shows "1" and the terminal is not in one of
        ' the four typed-entry states. Those states are excluded so that digits typed for an ID,
        ' password or DNI reach their own branches instead of restarting identification.
        If tt9.Text = "1" And num_menu_term_9 <> "0,4" And num_menu_term_9 <> "0,1,2,1" And num_menu_term_9 <> "0,1,2,2" And num_menu_term_9 <> "DNI_1" Then
            ' After D the state changes and execution falls through to the state Select below
            ' with the same Key. In "DNI_1" a D is ignored there.
            Select Case Key
                Case "D"
                    ' D opens DNI entry only when My.Settings.permitir_dni is "1". Otherwise a
                    ' two-line refusal is shown and the handler exits with the terminal back at
                    ' idle.
                    If My.Settings.permitir_dni = "1" Then
                        s1 = "Introduzca su DNI"
                        ' The prompt goes through StringLen20 while l stays empty, so the second
                        ' line is blank until digits arrive.
                        s = StringLen20(s1)
                        l = ""
                        puerta9 = 9
                        ' cod_acc_term_9 is cleared so that the DNI typed next starts from an
                        ' empty buffer.
                        cod_acc_term_9 = ""
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "DNI_1"
                    Else
                        s1 = "    SISTEMA DNI     "
                        s = StringLen20(s1)
                        s1 = "    NO PERMITIDO    "
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                        cod_acc_term_9 = ""
                        ' Exit Sub stops the fall-through, so on refusal the D never reaches the
                        ' state Select.
                        Exit Sub
                    End If
                ' C starts typed ID entry in state "0,1,2,1" for door 9. id_usu_deID9 is emptied
                ' first, and Exit Sub keeps the C itself from being appended to the ID.
                Case "C"
                    s1 = "Introduzca su ID:"
                    s = StringLen20(s1)
                    l = ""
                    puerta9 = 9
                    id_usu_deID9 = ""
                    MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                    num_menu_term_9 = "0,1,2,1"
                    Exit Sub
                ' Any key other than C or D starts fingerprint identification for door 9 at once
                ' and exits, so the state Select below never sees that key.
                Case Else
                    ' The state is set to "0,1,2" before identification starts, the same state the
                    ' card path uses in modes "1" and "2".
                    num_menu_term_9 = "0,1,2"
                    puerta9 = 9
                    iniciar_identificacion_term9(9)
                    Exit Sub
            End Select
        End If

        ' Dispatch on the current state. Each Case handles only the keys it lists. A key with no
        ' matching Case does nothing beyond the resets at the top of the handler.
        Select Case num_menu_term_9
            ' DNI entry. B cancels to idle, A submits, and C, D, E and F are ignored. Every other
            ' key is appended to cod_acc_term_9 and echoed on the second line.
            Case "DNI_1"
                Select Case Key
                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                        cod_acc_term_9 = ""
                    Case "A"
                        ' A on an empty buffer acts like cancel, so UserIdentify_DNI9 is never
                        ' called with an empty DNI.
                        If cod_acc_term_9 = "" Then
                            Timer15.Enabled = True
                            num_menu_term_9 = "0"
                            cod_acc_term_9 = ""
                            Exit Sub
                        End If

                        ' The state moves to "0,1,2" before UserIdentify_DNI9 runs, so that call
                        ' starts from the same state as the fingerprint and card paths.
                        num_menu_term_9 = "0,1,2"
                        UserIdentify_DNI9(cod_acc_term_9)
                    Case "F"
                    Case "E"
                    Case "D"
                    Case "C"
                    Case Else
                        ' The second line is the raw buffer, not a StringLen20 result. Example:
                        ' keys 1, 2 and 3 show "123" under the prompt.
                        cod_acc_term_9 = cod_acc_term_9 & Key


                        s1 = "Introduzca su DNI"
                        s = StringLen20(s1)
                        l = cod_acc_term_9

                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)

                End Select


            ' Idle state. It is reached only when the shortcut layer above is skipped, because
            ' with tt9 showing "1" that layer exits or changes the state on every key from "0".
            ' Each key here first clears the typed ID and password buffers.
            Case "0"
                id_usu_deID9 = ""
                pass_usu_depass9 = ""
                Select Case Key
                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                    ' A goes straight to fingerprint identification and marks the state "0,2,1".
                    Case "A"
                        num_menu_term_9 = "0,2,1"
                        iniciar_identificacion_term9(9)
                    ' C is a shortcut to the door-number prompt of the access branch and skips the
                    ' menu.
                    Case "C"
                        s1 = "3.1.- Puerta Numero?"
                        s = StringLen20(s1)
                        s1 = ""
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,1,1"
                    ' Any other key opens the scrolling menu at item 1. The ">" marks the selected
                    ' item. In all the menu states, C moves up, D moves down, A selects and B
                    ' returns to idle.
                    Case Else
                        s1 = ">1.- Incidencia"
                        s = StringLen20(s1)
                        s1 = "2.- Incidencia Temporizada"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,0"
                End Select
            ' Menu item 1 (incidence). C on the top item redraws the same screen.
            Case "0,0"
                Select Case Key
                    Case "C"
                        s1 = ">1.- Incidencia"
                        s = StringLen20(s1)
                        s1 = "2.- Incidencia Temporizada"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,0"
                    ' D moves to item 2 in "0,0b". Items 1 to 5 live in states "0,0", "0,0b",
                    ' "0,1", "0,2" and "0,3".
                    Case "D"
                        s1 = ">2.- Incidencia Temporizada"
                        s = StringLen20(s1)
                        s1 = "3.- Acceso"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,0b"
                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                    ' A asks for an incidence number, and the next key becomes the code.
                    Case "A"
                        s1 = "1.1.- N. Incidencia?"
                        s = StringLen20(s1)
                        s1 = ""
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,0,1"
                End Select
            ' Incidence code entry. B goes back to item 1, and A, C and F are ignored. Any other
            ' key, D and E included, is taken as a one-character code.
            Case "0,0,1"
                Select Case Key
                    Case "B"
                        s1 = ">1.- Incidencia"
                        s = StringLen20(s1)
                        s1 = "2.- Incidencia Temporizada"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,0"
                    Case "A"
                    Case "C"
                    Case "F"
                    Case Else

                        s1 = "Incidencia N. " & Key
                        s = StringLen20(s1)
                        s1 = "Ponga huella o Tarjeta"
                        l = StringLen20(s1)

                        ' inci_term9 keeps the code while the user identifies by fingerprint or
                        ' card.
                        inci_term9 = Key

                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        ' State "0,0,2" waits for A to start identification. The code stays in
                        ' inci_term9 and is not passed to any call in this handler.
                        num_menu_term_9 = "0,0,2"

                End Select
            ' Wait after the incidence code. A starts fingerprint identification for door 9, B
            ' cancels, and other keys are ignored.
            Case "0,0,2"
                Select Case Key
                    Case "A"
                        iniciar_identificacion_term9(9)
                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                End Select
            ' No branch of this handler moves into "0,0,2,1". While the state holds it, A records
            ' a punch for id_usu_term9 and B returns to idle.
            Case "0,0,2,1"
                Select Case Key
                    Case "A"
                        ' The punch is written before seg_fich9 is checked. A value of "1" after
                        ' the write leads to the welcome screen, and the flag is reset so the next
                        ' punch starts from "0".
                        anotar_fichaje9(Int(id_usu_term9))
                        If seg_fich9 = "1" Then
                            num_menu_term_9 = "0,2,2,2,si"
                            CodeSearch9(id_usu_term9, nom_usu_term9)
                            ShowWelcome9(nom_usu_term9)
                            seg_fich9 = "0"
                        Else
                        End If

                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                End Select
            ' Menu item 2 (timed incidence). C goes back to item 1, D moves on to item 3, and A
            ' asks for a timed incidence code.
            Case "0,0b"
                Select Case Key
                    Case "C"
                        s1 = ">1.- Incidencia"
                        s = StringLen20(s1)
                        s1 = "2.- Incidencia Temporizada"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,0"
                    Case "D"
                        s1 = ">3.- Acceso"
                        s = StringLen20(s1)
                        s1 = "4.- Fichaje"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,1"
                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                    Case "A"
                        s1 = "2.1.- N. Incidencia T?"
                        s = StringLen20(s1)
                        s1 = ""
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,0b,1"
                End Select
            ' Timed incidence code entry. A and C to F are all ignored, so D and E cannot become
            ' codes here, unlike in "0,0,1".
            Case "0,0b,1"
                Select Case Key
                    Case "B"
                        s1 = ">2.- Incidencia Temporizada"
                        s = StringLen20(s1)
                        s1 = "3.- Acceso"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,0b"
                    Case "A", "C", "D", "E", "F"
                    Case Else

                        ' As for plain incidents, the code is the single key pressed.
                        s1 = "Incidencia T. N. " & Key
                        s = StringLen20(s1)
                        s1 = "Ponga huella o Tarjeta"
                        l = StringLen20(s1)

                        inci_term9 = Key

                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,0b,2"
                End Select
            ' The same wait as "0,0,2", here for a timed incidence.
            Case "0,0b,2"
                Select Case Key
                    Case "A"
                        iniciar_identificacion_term9(9)
                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                End Select
            ' As with "0,0,2,1", no branch in this handler enters this state.
            Case "0,0b,2,1"
                Select Case Key
                    Case "A"
                        ' Unlike "0,0,2,1", this state records the punch without checking
                        ' seg_fich9 or showing a welcome.
                        anotar_fichaje9(Int(id_usu_term9))
                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                End Select
            ' Menu item 3 (access). A asks for a door number, and C and D move to items 2 and 4.
            Case "0,1"
                Select Case Key

                    Case "C"
                        s1 = ">2.- Incidencia Temporizada"
                        s = StringLen20(s1)
                        s1 = "3.- Acceso"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,0b"
                    Case "D"
                        s1 = ">4.- Fichaje"
                        s = StringLen20(s1)
                        s1 = "5.- Salir"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,2"
                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                    Case "A"
                        s1 = "3.1.- Puerta Numero?"
                        s = StringLen20(s1)
                        s1 = ""
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,1,1"
                End Select
            ' Door number entry. Only a single key is read, so doors above 9 cannot be chosen from
            ' the keypad.
            Case "0,1,1"
                Select Case Key
                    Case "B"
                        s1 = ">3.- Acceso"
                        s = StringLen20(s1)
                        s1 = "4.- Fichaje"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,1"
                    Case "A"
                    Case "C"
                    Case "F"
                    Case "D"
                    Case "E"
                    Case Else
                        ' The door number is the single key pressed. A, C, D, E and F are ignored and B
                        ' returns to the menu.
                        puerta9 = Int(Key)
                        ' Example: key 4 sets puerta9 to 4 and shows "Puerta N.4 Escoja:" above
                        ' the three identification choices.
                        s1 = "Puerta N." & Key & " Escoja:"
                        s = StringLen20(s1)
                        s1 = "1.Hue 2.Cod 3.Tarj"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,1,2"
                End Select
            ' Identification method for the chosen door. 1 or A starts fingerprint, 2 starts typed
            ' ID and password, 3 waits for a card, and B goes back to the door prompt.
            Case "0,1,2"
                Select Case Key
                    Case "B"
                        s1 = "3.1.- Numero de Puerta?"
                        s = StringLen20(s1)
                        s1 = ""
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,1,1"
                    Case "1"
                        iniciar_identificacion_term9(9)
                    Case "3"
                        ' Option 3 changes only the prompt and keeps state "0,1,2". The next card
                        ' frame is then identified by OnTrack, which may still replace puerta9 by
                        ' its own rules.
                        s1 = "Pase su tarjeta:"
                        s = StringLen20(s1)
                        l = ""
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                    Case "2"
                        s1 = "Introduzca su ID:"
                        s = StringLen20(s1)
                        l = ""
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)


                        num_menu_term_9 = "0,1,2,1"
                    Case "A"
                        iniciar_identificacion_term9(9)
                End Select
            ' Typed ID entry for the access path. F clears the buffer and B returns to the method
            ' choice. Every key not handled, C, D and E included, is appended to id_usu_deID9.
            Case "0,1,2,1"
                Select Case Key
                    Case "B"
                        s1 = "Puerta N." & puerta9 & " Escoja:"
                        s = StringLen20(s1)
                        s1 = "1.Hue 2.Cod 3.Tarj"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)


                        num_menu_term_9 = "0,1,2"
                    Case "A"

                        ' obtener_Datos_usuario_por_password9 runs while the state is still
                        ' "0,1,2,1". The test below therefore skips the password prompt only if
                        ' that call sets the state to "0".
                        obtener_Datos_usuario_por_password9(id_usu_deID9)

                        If num_menu_term_9 <> "0" Then
                            num_menu_term_9 = "0,1,2,2"

                            ' The password buffer is emptied before the prompt, so characters left
                            ' from an earlier attempt are not counted.
                            pass_usu_depass9 = ""

                            s1 = "Introduzca Password:"
                            s = StringLen20(s1)
                            l = pass_usu_depass9
                            MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        Else
                        End If

                    Case "F"
                        ' F resets only the ID buffer and stays in ID entry, so the user can
                        ' retype.
                        id_usu_deID9 = ""
                        s1 = "Introduzca su ID:"
                        s = StringLen20(s1)
                        l = id_usu_deID9
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                    Case Else
                        id_usu_deID9 = id_usu_deID9 & Key
                        s1 = "Introduzca su ID:"
                        s = StringLen20(s1)
                        l = id_usu_deID9
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                End Select
            ' Password entry for the access path. pass_usu_depass9 keeps the typed characters
            ' while the display shows only asterisks.
            Case "0,1,2,2"
                Select Case Key
                    ' B returns to ID entry with the ID buffer emptied. The password buffer is
                    ' left as it is until the next A in ID entry resets it.
                    Case "B"
                        id_usu_deID9 = ""
                        s1 = "Introduzca su ID:"
                        s = StringLen20(s1)
                        l = id_usu_deID9
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,1,2,1"
                    Case "A"
                        ' This is a plain string comparison of the typed keys with
                        ' pass_usu_term9. A match leads to the "si" state and the welcome screen.
                        ' A mismatch shows an error and returns to idle with Timer15 on.
                        If pass_usu_depass9 = pass_usu_term9 Then
                            ' The "si" state marks a verified ID and password. CodeSearch9 runs
                            ' before ShowWelcome9, and both use the user fields held in
                            ' id_usu_term9 and nom_usu_term9.
                            num_menu_term_9 = "0,1,2,2,si"
                            CodeSearch9(id_usu_term9, nom_usu_term9)
                            ShowWelcome9(nom_usu_term9)

                        Else
                            s1 = "Password Incorrecto"
                            s = StringLen20(s1)
                            s1 = ""
                            l = StringLen20(s1)
                            MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                            num_menu_term_9 = "0"
                            Timer15.Enabled = True
                        End If

                    Case "F"
                        ' F clears the password and keeps the state, so the user can start the
                        ' password again.
                        pass_usu_depass9 = ""
                        s1 = "Introduzca Password:"
                        s = StringLen20(s1)
                        l = pass_usu_depass9
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                    Case Else

                        ' Example: after keys 7, 3 and 1 the buffer is "731", and the loop below
                        ' builds "***" for the second line.
                        pass_usu_depass9 = pass_usu_depass9 & Key
                        s1 = "Introduzca Password:"
                        s = StringLen20(s1)
                        i_aa = Len(pass_usu_depass9)
                        For aa = 1 To i_aa Step 1
                            s2 = s2 & "*"
                        Next aa
                        l = s2


                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)

                End Select
            ' Menu item 4 (punch). A opens a sub-menu that chooses fingerprint or password, and C
            ' and D move to items 3 and 5.
            Case "0,2"
                Select Case Key
                    Case "C"
                        s1 = ">3.- Acceso"
                        s = StringLen20(s1)
                        s1 = "4.- Fichaje"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,1"
                    Case "D"
                        s1 = "4.- Fichaje"
                        s = StringLen20(s1)
                        s1 = ">5.- Salir"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,3"
                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                    Case "A"
                        s1 = ">4.1.- Por Huella"
                        s = StringLen20(s1)
                        s1 = "4.2.- Por Password"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,2,1"
                End Select
            ' Punch sub-menu with the fingerprint option selected. A starts fingerprint
            ' identification, D selects the password option, and B goes back to item 4.
            Case "0,2,1"
                Select Case Key

                    Case "D"
                        s1 = "4.1.- Por Huella"
                        s = StringLen20(s1)
                        s1 = ">4.2.- Por Password"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,2,2"
                    Case "B"
                        s1 = ">4.- Fichaje"
                        s = StringLen20(s1)
                        s1 = "5.- Salir"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,2"
                    Case "A"
                        iniciar_identificacion_term9(9)
                End Select
            ' Punch sub-menu with the password option selected. A asks for an ID in "0,2,2,1", C
            ' selects fingerprint again, and B goes back to item 4.
            Case "0,2,2"
                Select Case Key



                    Case "C"
                        s1 = ">4.1.- Por Huella"
                        s = StringLen20(s1)
                        s1 = "4.2.- Por Password"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,2,1"
                    Case "B"
                        s1 = ">4.- Fichaje"
                        s = StringLen20(s1)
                        s1 = "5.- Salir"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,2"
                    Case "A"
                        s1 = "Introduzca su ID:"
                        s = StringLen20(s1)
                        l = ""
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,2,2,1"


                End Select
            ' Typed ID entry for the punch path. The rules are those of "0,1,2,1", but this state
            ' leads to "0,2,2,2".
            Case "0,2,2,1"
                Select Case Key
                    Case "B"
                        s1 = "4.1.- Por Huella"
                        s = StringLen20(s1)
                        s1 = ">4.2.- Por Password"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,2,2"
                    Case "A"

                        ' As in the access path, the password prompt follows unless this call
                        ' leaves the state at "0".
                        obtener_Datos_usuario_por_password9(id_usu_deID9)

                        If num_menu_term_9 <> "0" Then
                            num_menu_term_9 = "0,2,2,2"

                            pass_usu_depass9 = ""

                            s1 = "Introduzca Password:"
                            s = StringLen20(s1)
                            l = pass_usu_depass9
                            MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        Else
                        End If


                    Case "F"
                        id_usu_deID9 = ""
                        s1 = "Introduzca su ID:"
                        s = StringLen20(s1)
                        l = id_usu_deID9
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                    Case Else
                        id_usu_deID9 = id_usu_deID9 & Key
                        s1 = "Introduzca su ID:"
                        s = StringLen20(s1)
                        l = id_usu_deID9
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)

                End Select
            ' Password entry for the punch path. A correct password leads to "0,2,2,2,si" and the
            ' welcome screen. A wrong one shows an error and returns to idle with Timer15 on.
            Case "0,2,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID9 = ""
                        s1 = "Introduzca su ID:"
                        s = StringLen20(s1)
                        l = id_usu_deID9
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,2,2,1"
                    Case "A"
                        If pass_usu_depass9 = pass_usu_term9 Then
                            num_menu_term_9 = "0,2,2,2,si"
                            CodeSearch9(id_usu_term9, nom_usu_term9)
                            ShowWelcome9(nom_usu_term9)

                        Else
                            s1 = "Password Incorrecto"
                            s = StringLen20(s1)
                            s1 = ""
                            l = StringLen20(s1)
                            MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                            num_menu_term_9 = "0"
                            Timer15.Enabled = True
                        End If

                    Case "F"
                        pass_usu_depass9 = ""
                        s1 = "Introduzca Password:"
                        s = StringLen20(s1)
                        l = pass_usu_depass9
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                    Case Else
                        pass_usu_depass9 = pass_usu_depass9 & Key
                        s1 = "Introduzca Password:"
                        s = StringLen20(s1)
                        ' contador and mala_huella rebuild the asterisk mask from the buffer
                        ' length on each key.
                        contador = Len(pass_usu_depass9)
                        For aa = 1 To contador Step 1
                            mala_huella = mala_huella & "*"
                        Next aa
                        l = mala_huella
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                End Select
            ' Menu item 5 (exit). A and B both return to idle, and C goes back to item 4. There is
            ' no item below this one, so D is ignored.
            Case "0,3"
                Select Case Key
                    Case "C"
                        s1 = ">4.- Fichaje"
                        s = StringLen20(s1)
                        s1 = "5.- Salir"
                        l = StringLen20(s1)
                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                        num_menu_term_9 = "0,2"
                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                    Case "A"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                End Select
            ' Password check with no ID step. No branch in this handler enters "0,4". It compares
            ' the typed buffer with pass_usu_term9, and both B and F cancel to idle and clear the
            ' buffer.
            Case "0,4"
                Select Case Key
                    Case "B"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                        pass_usu_depass9 = ""
                    Case "A"
                        If pass_usu_depass9 = pass_usu_term9 Then
                            ' Success clears the buffer without writing to the display. The Case
                            ' Else branch then handles the "si" state, so further keys do nothing
                            ' here.
                            num_menu_term_9 = "0,1,2,si"
                            pass_usu_depass9 = ""
                        Else
                            s1 = "Password Incorrecto"

                            s = StringLen20(s1)
                            s1 = ""
                            l = StringLen20(s1)
                            MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                            ' On failure the state becomes "0,1,2,no", which also falls to the
                            ' Case Else branch for later keys.
                            num_menu_term_9 = "0,1,2,no"
                            pass_usu_depass9 = ""
                            ' tTOutFinMis is set only on a failed password in this state, together
                            ' with Timer15.
                            tTOutFinMis = 10
                            Timer15.Enabled = True
                        End If
                    Case "F"
                        Timer15.Enabled = True
                        num_menu_term_9 = "0"
                        pass_usu_depass9 = ""
                    Case Else


                        ' Same masking as in "0,1,2,2": the buffer grows by the key, and s2 holds
                        ' one star per character.
                        pass_usu_depass9 = pass_usu_depass9 & Key
                        s1 = "Introduzca Password:"
                        s = StringLen20(s1)
                        i_aa = Len(pass_usu_depass9)
                        For aa = 1 To i_aa Step 1
                            s2 = s2 & "*"
                        Next aa
                        l = s2


                        MyByte = KBIOMAXctl9.WriteDisplay(s & l)
                End Select
            ' Any other state, including the "si" and "no" result states, ignores the key. Only
            ' the resets at the top of the handler take effect.
            Case Else


        End Select


    End Sub

End Class
