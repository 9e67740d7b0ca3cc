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
    ''' Handles a card read from terminal 9. It resolves the door into puerta9, normalises the card
    ''' number and then runs identification in the mode set by tt9. puerta9, num_menu_term_9 and
    ''' acc_9_ok are shared with UserIdentifytarjeta9, so the order in which they are set below
    ''' matters.
    ''' </summary>
    Private Sub KBIOMAXctl9_OnTrack(ByVal Track As String) Handles KBIOMAXctl9.OnTrack
        timeout_t4 = 0
        insertar_notificacion("Terminal 9 Recibio trama OnTrack: " & Track, "1")
        Dim tramavalida As Boolean
        Dim lector9 As String

        ' With reader control off, no door is resolved here. tramavalida stays False, so modes 1
        ' and 2 fall back to door 9, and any other mode keeps whatever puerta9 held before.
        If control_lectores = True Then
            insertar_notificacion("Parametro ( Control Lectores ) activado " & control_lectores, "0")
            ' The first character of the frame identifies the physical reader: $ is reader 1, & is
            ' 2, * is 3 and # is 4. Any other character matches no case and leaves tramavalida
            ' False.
            lector9 = Mid(Track, 1, 1)
            insertar_notificacion("Terminal 9 Recibio trama OnTrack Lector : " & lector9, "0")

            Select Case lector9
                Case "$"
                    ' Slots are tried 1 to 15 and the first match wins. Only slots whose ipp text
                    ' is "9" belong to this terminal. The first pass wants l equal to this
                    ' reader's number. The second pass accepts a slot with l = "0", which takes
                    ' any reader, so an exact reader match always beats a "0" slot.
                    If ipp1.Text = "9" And l1 = "1" Then 'Lector 1
                        puerta9 = "1" : tramavalida = True
                    ElseIf ipp2.Text = "9" And l2 = "1" Then
                        puerta9 = "2" : tramavalida = True
                    ElseIf ipp3.Text = "9" And l3 = "1" Then
                        puerta9 = "3" : tramavalida = True
                    ElseIf ipp4.Text = "9" And l4 = "1" Then
                        puerta9 = "4" : tramavalida = True
                    ElseIf ipp5.Text = "9" And l5 = "1" Then
                        puerta9 = "5" : tramavalida = True
                    ElseIf ipp6.Text = "9" And l6 = "1" Then
                        puerta9 = "6" : tramavalida = True
                    ElseIf ipp7.Text = "9" And l7 = "1" Then
                        puerta9 = "7" : tramavalida = True
                    ElseIf ipp8.Text = "9" And l8 = "1" Then
                        puerta9 = "8" : tramavalida = True

                    ElseIf ipp9.Text = "9" And l9 = "1" Then 'Lector 2
                        puerta9 = "9" : tramavalida = True
                    ElseIf ipp10.Text = "9" And l10 = "1" Then
                        puerta9 = "10" : tramavalida = True
                    ElseIf ipp11.Text = "9" And l11 = "1" Then
                        puerta9 = "11" : tramavalida = True
                    ElseIf ipp12.Text = "9" And l12 = "1" Then
                        puerta9 = "12" : tramavalida = True
                    ElseIf ipp13.Text = "9" And l13 = "1" Then
                        puerta9 = "13" : tramavalida = True
                    ElseIf ipp14.Text = "9" And l14 = "1" Then
                        puerta9 = "14" : tramavalida = True
                    ElseIf ipp15.Text = "9" And l15 = "1" Then
                        puerta9 = "15" : tramavalida = True

                    ElseIf ipp1.Text = "9" And l1 = "0" Then 'Lector 1
                        puerta9 = "1" : tramavalida = True
                    ElseIf ipp2.Text = "9" And l2 = "0" Then
                        puerta9 = "2" : tramavalida = True
                    ElseIf ipp3.Text = "9" And l3 = "0" Then
                        puerta9 = "3" : tramavalida = True
                    ElseIf ipp4.Text = "9" And l4 = "0" Then
                        puerta9 = "4" : tramavalida = True
                    ElseIf ipp5.Text = "9" And l5 = "0" Then
                        puerta9 = "5" : tramavalida = True
                    ElseIf ipp6.Text = "9" And l6 = "0" Then
                        puerta9 = "6" : tramavalida = True
                    ElseIf ipp7.Text = "9" And l7 = "0" Then
                        puerta9 = "7" : tramavalida = True
                    ElseIf ipp8.Text = "9" And l8 = "0" Then
                        puerta9 = "8" : tramavalida = True

                    ElseIf ipp9.Text = "9" And l9 = "0" Then 'Lector 2
                        puerta9 = "9" : tramavalida = True
                    ElseIf ipp10.Text = "9" And l10 = "0" Then
                        puerta9 = "10" : tramavalida = True
                    ElseIf ipp11.Text = "9" And l11 = "0" Then
                        puerta9 = "11" : tramavalida = True
                    ElseIf ipp12.Text = "9" And l12 = "0" Then
                        puerta9 = "12" : tramavalida = True
                    ElseIf ipp13.Text = "9" And l13 = "0" Then
                        puerta9 = "13" : tramavalida = True
                    ElseIf ipp14.Text = "9" And l14 = "0" Then
                        puerta9 = "14" : tramavalida = True
                    ElseIf ipp15.Text = "9" And l15 = "0" Then
                        puerta9 = "15" : tramavalida = True
                    End If

                ' Same two-pass search as above, for reader 2 (l = "2").
                Case "&"
                    If ipp1.Text = "9" And l1 = "2" Then 'Lector 1
                        puerta9 = "1" : tramavalida = True
                    ElseIf ipp2.Text = "9" And l2 = "2" Then
                        puerta9 = "2" : tramavalida = True
                    ElseIf ipp3.Text = "9" And l3 = "2" Then
                        puerta9 = "3" : tramavalida = True
                    ElseIf ipp4.Text = "9" And l4 = "2" Then
                        puerta9 = "4" : tramavalida = True
                    ElseIf ipp5.Text = "9" And l5 = "2" Then
                        puerta9 = "5" : tramavalida = True
                    ElseIf ipp6.Text = "9" And l6 = "2" Then
                        puerta9 = "6" : tramavalida = True
                    ElseIf ipp7.Text = "9" And l7 = "2" Then
                        puerta9 = "7" : tramavalida = True
                    ElseIf ipp8.Text = "9" And l8 = "2" Then
                        puerta9 = "8" : tramavalida = True

                    ElseIf ipp9.Text = "9" And l9 = "2" Then 'Lector 2
                        puerta9 = "9" : tramavalida = True
                    ElseIf ipp10.Text = "9" And l10 = "2" Then
                        puerta9 = "10" : tramavalida = True
                    ElseIf ipp11.Text = "9" And l11 = "2" Then
                        puerta9 = "11" : tramavalida = True
                    ElseIf ipp12.Text = "9" And l12 = "2" Then
                        puerta9 = "12" : tramavalida = True
                    ElseIf ipp13.Text = "9" And l13 = "2" Then
                        puerta9 = "13" : tramavalida = True
                    ElseIf ipp14.Text = "9" And l14 = "2" Then
                        puerta9 = "14" : tramavalida = True
                    ElseIf ipp15.Text = "9" And l15 = "2" Then
                        puerta9 = "15" : tramavalida = True

                    ElseIf ipp1.Text = "9" And l1 = "0" Then 'Lector 1
                        puerta9 = "1" : tramavalida = True
                    ElseIf ipp2.Text = "9" And l2 = "0" Then
                        puerta9 = "2" : tramavalida = True
                    ElseIf ipp3.Text = "9" And l3 = "0" Then
                        puerta9 = "3" : tramavalida = True
                    ElseIf ipp4.Text = "9" And l4 = "0" Then
                        puerta9 = "4" : tramavalida = True
                    ElseIf ipp5.Text = "9" And l5 = "0" Then
                        puerta9 = "5" : tramavalida = True
                    ElseIf ipp6.Text = "9" And l6 = "0" Then
                        puerta9 = "6" : tramavalida = True
                    ElseIf ipp7.Text = "9" And l7 = "0" Then
                        puerta9 = "7" : tramavalida = True
                    ElseIf ipp8.Text = "9" And l8 = "0" Then
                        puerta9 = "8" : tramavalida = True

                    ElseIf ipp9.Text = "9" And l9 = "0" Then 'Lector 2
                        puerta9 = "9" : tramavalida = True
                    ElseIf ipp10.Text = "9" And l10 = "0" Then
                        puerta9 = "10" : tramavalida = True
                    ElseIf ipp11.Text = "9" And l11 = "0" Then
                        puerta9 = "11" : tramavalida = True
                    ElseIf ipp12.Text = "9" And l12 = "0" Then
                        puerta9 = "12" : tramavalida = True
                    ElseIf ipp13.Text = "9" And l13 = "0" Then
                        puerta9 = "13" : tramavalida = True
                    ElseIf ipp14.Text = "9" And l14 = "0" Then
                        puerta9 = "14" : tramavalida = True
                    ElseIf ipp15.Text = "9" And l15 = "0" Then
                        puerta9 = "15" : tramavalida = True
                    End If
                ' Same two-pass search, for reader 3 (l = "3").
                Case "*"

                    If ipp1.Text = "9" And l1 = "3" Then 'Lector 1
                        puerta9 = "1" : tramavalida = True
                    ElseIf ipp2.Text = "9" And l2 = "3" Then
                        puerta9 = "2" : tramavalida = True
                    ElseIf ipp3.Text = "9" And l3 = "3" Then
                        puerta9 = "3" : tramavalida = True
                    ElseIf ipp4.Text = "9" And l4 = "3" Then
                        puerta9 = "4" : tramavalida = True
                    ElseIf ipp5.Text = "9" And l5 = "3" Then
                        puerta9 = "5" : tramavalida = True
                    ElseIf ipp6.Text = "9" And l6 = "3" Then
                        puerta9 = "6" : tramavalida = True
                    ElseIf ipp7.Text = "9" And l7 = "3" Then
                        puerta9 = "7" : tramavalida = True
                    ElseIf ipp8.Text = "9" And l8 = "3" Then
                        puerta9 = "8" : tramavalida = True

                    ElseIf ipp9.Text = "9" And l9 = "3" Then 'Lector 2
                        puerta9 = "9" : tramavalida = True
                    ElseIf ipp10.Text = "9" And l10 = "3" Then
                        puerta9 = "10" : tramavalida = True
                    ElseIf ipp11.Text = "9" And l11 = "3" Then
                        puerta9 = "11" : tramavalida = True
                    ElseIf ipp12.Text = "9" And l12 = "3" Then
                        puerta9 = "12" : tramavalida = True
                    ElseIf ipp13.Text = "9" And l13 = "3" Then
                        puerta9 = "13" : tramavalida = True
                    ElseIf ipp14.Text = "9" And l14 = "3" Then
                        puerta9 = "14" : tramavalida = True
                    ElseIf ipp15.Text = "9" And l15 = "3" Then
                        puerta9 = "15" : tramavalida = True

                    ElseIf ipp1.Text = "9" And l1 = "0" Then 'Lector 1
                        puerta9 = "1" : tramavalida = True
                    ElseIf ipp2.Text = "9" And l2 = "0" Then
                        puerta9 = "2" : tramavalida = True
                    ElseIf ipp3.Text = "9" And l3 = "0" Then
                        puerta9 = "3" : tramavalida = True
                    ElseIf ipp4.Text = "9" And l4 = "0" Then
                        puerta9 = "4" : tramavalida = True
                    ElseIf ipp5.Text = "9" And l5 = "0" Then
                        puerta9 = "5" : tramavalida = True
                    ElseIf ipp6.Text = "9" And l6 = "0" Then
                        puerta9 = "6" : tramavalida = True
                    ElseIf ipp7.Text = "9" And l7 = "0" Then
                        puerta9 = "7" : tramavalida = True
                    ElseIf ipp8.Text = "9" And l8 = "0" Then
                        puerta9 = "8" : tramavalida = True

                    ElseIf ipp9.Text = "9" And l9 = "0" Then 'Lector 2
                        puerta9 = "9" : tramavalida = True
                    ElseIf ipp10.Text = "9" And l10 = "0" Then
                        puerta9 = "10" : tramavalida = True
                    ElseIf ipp11.Text = "9" And l11 = "0" Then
                        puerta9 = "11" : tramavalida = True
                    ElseIf ipp12.Text = "9" And l12 = "0" Then
                        puerta9 = "12" : tramavalida = True
                    ElseIf ipp13.Text = "9" And l13 = "0" Then
                        puerta9 = "13" : tramavalida = True
                    ElseIf ipp14.Text = "9" And l14 = "0" Then
                        puerta9 = "14" : tramavalida = True
                    ElseIf ipp15.Text = "9" And l15 = "0" Then
                        puerta9 = "15" : tramavalida = True
                    End If
                ' Same two-pass search, for reader 4 (l = "4").
                Case "#"

                    If ipp1.Text = "9" And l1 = "4" Then 'Lector 1
                        puerta9 = "1" : tramavalida = True
                    ElseIf ipp2.Text = "9" And l2 = "4" Then
                        puerta9 = "2" : tramavalida = True
                    ElseIf ipp3.Text = "9" And l3 = "4" Then
                        puerta9 = "3" : tramavalida = True
                    ElseIf ipp4.Text = "9" And l4 = "4" Then
                        puerta9 = "4" : tramavalida = True
                    ElseIf ipp5.Text = "9" And l5 = "4" Then
                        puerta9 = "5" : tramavalida = True
                    ElseIf ipp6.Text = "9" And l6 = "4" Then
                        puerta9 = "6" : tramavalida = True
                    ElseIf ipp7.Text = "9" And l7 = "4" Then
                        puerta9 = "7" : tramavalida = True
                    ElseIf ipp8.Text = "9" And l8 = "4" Then
                        puerta9 = "8" : tramavalida = True

                    ElseIf ipp9.Text = "9" And l9 = "4" Then 'Lector 2
                        puerta9 = "9" : tramavalida = True
                    ElseIf ipp10.Text = "9" And l10 = "4" Then
                        puerta9 = "10" : tramavalida = True
                    ElseIf ipp11.Text = "9" And l11 = "4" Then
                        puerta9 = "11" : tramavalida = True
                    ElseIf ipp12.Text = "9" And l12 = "4" Then
                        puerta9 = "12" : tramavalida = True
                    ElseIf ipp13.Text = "9" And l13 = "4" Then
                        puerta9 = "13" : tramavalida = True
                    ElseIf ipp14.Text = "9" And l14 = "4" Then
                        puerta9 = "14" : tramavalida = True
                    ElseIf ipp15.Text = "9" And l15 = "4" Then
                        puerta9 = "15" : tramavalida = True

                    ElseIf ipp1.Text = "9" And l1 = "0" Then 'Lector 1
                        puerta9 = "1" : tramavalida = True
                    ElseIf ipp2.Text = "9" And l2 = "0" Then
                        puerta9 = "2" : tramavalida = True
                    ElseIf ipp3.Text = "9" And l3 = "0" Then
                        puerta9 = "3" : tramavalida = True
                    ElseIf ipp4.Text = "9" And l4 = "0" Then
                        puerta9 = "4" : tramavalida = True
                    ElseIf ipp5.Text = "9" And l5 = "0" Then
                        puerta9 = "5" : tramavalida = True
                    ElseIf ipp6.Text = "9" And l6 = "0" Then
                        puerta9 = "6" : tramavalida = True
                    ElseIf ipp7.Text = "9" And l7 = "0" Then
                        puerta9 = "7" : tramavalida = True
                    ElseIf ipp8.Text = "9" And l8 = "0" Then
                        puerta9 = "8" : tramavalida = True

                    ElseIf ipp9.Text = "9" And l9 = "0" Then 'Lector 2
                        puerta9 = "9" : tramavalida = True
                    ElseIf ipp10.Text = "9" And l10 = "0" Then
                        puerta9 = "10" : tramavalida = True
                    ElseIf ipp11.Text = "9" And l11 = "0" Then
                        puerta9 = "11" : tramavalida = True
                    ElseIf ipp12.Text = "9" And l12 = "0" Then
                        puerta9 = "12" : tramavalida = True
                    ElseIf ipp13.Text = "9" And l13 = "0" Then
                        puerta9 = "13" : tramavalida = True
                    ElseIf ipp14.Text = "9" And l14 = "0" Then
                        puerta9 = "14" : tramavalida = True
                    ElseIf ipp15.Text = "9" And l15 = "0" Then
                        puerta9 = "15" : tramavalida = True
                    End If
            End Select

        Else
            insertar_notificacion("Paramtro ( Contro lectores ) desactivado. Estado control, enabled =  " & control_lectores, "0")
        End If

        ' Optional conversion of a decimal card number to hex. It is skipped when the number is
        ' already 10 characters after the first one.
        If conv_hex_4.Text = "1" Then
            Try
                If Len(Mid(Track, 2)) = 10 Then
                Else
                    ' The first character is kept whether or not it is a reader prefix, and a "0"
                    ' is put in front of the hex digits. Example: "$12345678" becomes "$0BC614E".
                    ' A non-numeric or empty remainder makes Hex throw, and the catch leaves Track
                    ' unchanged.
                    Track = Mid(Track, 1, 1) & "0" & Hex(Mid(Track, 2))
                End If
            Catch ex As Exception
                ' probablemente error al leer STR
            End Try
        Else
            ' no transformar nada
        End If

        Dim longi_9 As Integer = Len(Track)
        Dim trima_valida As String
        ' Only these four prefix characters are removed. Frames from readers that send no prefix
        ' are passed on whole.
        If Mid(Track, 1, 1) = "&" Or Mid(Track, 1, 1) = "$" Or Mid(Track, 1, 1) = "#" Or Mid(Track, 1, 1) = "*" Then
            trima_valida = Mid(Track, 2, longi_9 - 1)
        Else                                                                                'respuesta a lector que no devuelve caracter
            trima_valida = Track
        End If

        longi_9 = Len(trima_valida)
        ' An 11-character number loses one extra digit, and mod_Es decides which. When empty, the
        ' first digit goes ("12345678901" becomes "2345678901"). When "1", the last digit goes
        ' ("12345678901" becomes "1234567890"). Any other mod_Es value, or any other length,
        ' leaves the number as it is.
        If My.Settings.mod_Es = "" Then
            If Len(trima_valida) = 11 Then
                trima_valida = Mid(trima_valida, 2, longi_9 - 1)
            End If
        ElseIf My.Settings.mod_Es = "1" Then
            If Len(trima_valida) = 11 Then
                trima_valida = Mid(trima_valida, 1, longi_9 - 1)
            End If
        End If

        ' Mode 1 runs a single identification with menu "0,1,2". If no door was resolved, it
        ' defaults to door 9.
        If tt9.Text = "1" Then
            num_menu_term_9 = "0,1,2"
            If tramavalida = False Then
                puerta9 = "9"
            End If
            UserIdentifytarjeta9(trima_valida)
        ElseIf tt9.Text = "2" Then
            num_menu_term_9 = "0,1,2"
            ' acc_9_ok must be cleared before the first call. Otherwise a True left over from an
            ' earlier read would trigger the second step without this card passing the first.
            acc_9_ok = False
            If tramavalida = False Then
                puerta9 = "9"
            End If

            UserIdentifytarjeta9(trima_valida)
            ' The second step runs only when acc_9_ok is True after the first call. The same card
            ' number is identified again.
            If acc_9_ok = True Then
                ' num_menu_term_9 was set to "0,1,2" above, so it can equal "0" here only if the
                ' first call changed it. Only then is it switched to "0,2,1" for the second call.
                If num_menu_term_9 = "0" Then
                    num_menu_term_9 = "0,2,1"
                End If
                UserIdentifytarjeta9(trima_valida)
            End If
        Else
            ' In any other mode, puerta9 is not defaulted, so an unresolved reader reuses the
            ' previous door. The menu value carries over from earlier reads and is rewritten only
            ' when it is "0".
            If num_menu_term_9 = "0" Then
                num_menu_term_9 = "0,2,1"
            End If
            UserIdentifytarjeta9(trima_valida)
        End If

    End Sub

End Class
