' Passes values to other programs through fixed text files under c:\infobspr2. Each writer deletes
' its target file and writes the given string back, so the file holds only the latest value.
' reset_biomax chains these writers for one terminal: it writes the terminal's IP to IP_reset.txt
' and splits its MAC over MAC_1 to MAC_6, then runs ResetID32.exe from the resources folder, calls
' matar_resetbio and passes the terminal on to recuperar_confiterminal_fast_solo_uno.
' revision_cpower reads the time stored in imalive_CP.dp through leer_hora and measures its age
' with sTiempo_segundos. When that age is over 90 seconds it calls proceso_restart_cp, and the
' field en_proceso_rev_cpower keeps two checks from overlapping.
Imports System.IO

Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Management


Partial Public Class form1
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "


#Region "cosas syris"

    ''' <summary>
    ''' Writes valor as the whole content of c:\infobspr2\Syris\ joined to archivo by plain
    ''' concatenation; failures are reported through insertar_notificacion with code "0".
    ''' </summary>
    Public Sub Escribir_archivo_texto_syris(ByVal valor As String, archivo As String)
        Dim archivoConfig As String = "c:\infobspr2\Syris\" & archivo
        ' The delete comes first because FileMode.OpenOrCreate does not truncate, so writing a
        ' shorter value over an existing file would keep the tail of the old content. If the
        ' delete fails the error is logged and the write still goes ahead over the old file.
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
            Catch ex As Exception
                insertar_notificacion("Error Eliminando archivo configuración: " & ex.ToString, "0")
            End Try
        End If
        ' Write errors here are logged and not rethrown. In the display writers below they reach
        ' the caller.
        Try
            Dim archivoW As FileStream
            ' OpenOrCreate creates the file when it is missing, but the Syris folder must already
            ' exist, or Open throws and the Catch logs it. Closing the StreamWriter flushes the
            ' text and closes archivoW; the writer's default encoding is UTF-8 without a
            ' byte-order mark.
            archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
            Dim escritura As New StreamWriter(archivoW)
            escritura.Write(valor)
            escritura.Close()
        Catch ex As Exception
            insertar_notificacion("Error Escribiendo archivo configuración: " & ex.ToString, "0")
            Exit Sub
        End Try
    End Sub


#End Region


    ''' <summary>
    ''' Replaces the content of MensajeA.txt with valor. The other Escribir_mensaje_Display writers
    ''' below follow this same sequence and differ only in the target file name.
    ''' </summary>
    Public Sub Escribir_mensaje_Display_A(ByVal valor As String)
        Dim archivoConfig As String = "c:\infobspr2\MensajeA.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
            Catch ex As Exception
                insertar_notificacion("Error Eliminando archivo configuración: " & ex.ToString, "0")


            End Try
        End If
        Dim archivoW As FileStream
        archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
        Dim escritura As New StreamWriter(archivoW)
        escritura.Write(valor)
        escritura.Close()
    End Sub
    ''' <summary>
    ''' Resets one terminal chosen by the text "1" to "15". Each case reads that terminal's ipN and
    ''' Mac_t_N boxes and writes them to IP_reset.txt and the MAC files. It then stamps U_L_RFIDA_N
    ''' with the time and adds one to the counter in n_r_t_N. Any Exit Sub inside a case also skips
    ''' the tool run and the call after it.
    ''' </summary>
    Public Sub reset_biomax(ByVal terminal As String)

        ' A terminal value outside "1" to "15" matches no Case, so no file or label changes and
        ' execution goes straight to the tool run with whatever the files already hold.
        Select Case terminal

            Case "1"

                ' An empty IP ends the reset before any file is written; terminals 1 to 6 have
                ' this check, 7 to 15 do not.
                If ip1.Text = "" Then

                    Exit Sub
                End If

                Escribir_ip_reset(ip1.Text)
                ' A False from the MAC writer means a MAC file could not be rewritten; leaving
                ' here keeps the tool from running, although IP_reset.txt already holds the new
                ' IP.
                If Not Escribir_mensaje_mac_term(Mac_t_1.Text) Then Exit Sub
                ' This empty check runs after the MAC files are written: for an empty MAC, Mid
                ' returns "" so every existing MAC file is left empty, and then the sub exits
                ' without running the tool.
                If Mac_t_1.Text = "" Then

                    Exit Sub
                End If


                ' Now.ToString follows the current culture's date and time format.
                U_L_RFIDA_1.Text = Now.ToString + "  Reseteado"
                ' Int converts the counter text and drops any fraction, so "4" becomes 5 after
                ' adding one; non-numeric text such as "" throws here, after the files are already
                ' written.
                n_r_t_1.Text = Int(n_r_t_1.Text) + 1


            Case "2"
                If ip2.Text = "" Then

                    Exit Sub
                End If

                Escribir_ip_reset(ip2.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_2.Text) Then Exit Sub
                If Mac_t_2.Text = "" Then

                    Exit Sub
                End If

                U_L_RFIDA_2.Text = Now.ToString + "  Reseteado"
                n_r_t_2.Text = Int(n_r_t_2.Text) + 1


            Case "3"
                If ip3.Text = "" Then

                    Exit Sub
                End If


                Escribir_ip_reset(ip3.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_3.Text) Then Exit Sub
                If Mac_t_3.Text = "" Then

                    Exit Sub
                End If
                U_L_RFIDA_3.Text = Now.ToString + "  Reseteado"
                n_r_t_3.Text = Int(n_r_t_3.Text) + 1

            Case "4"
                If ip4.Text = "" Then

                    Exit Sub
                End If


                Escribir_ip_reset(ip4.Text)
                ' Terminal 4 checks for an empty MAC before writing the MAC files, so an empty
                ' Mac_t_4 leaves the MAC files untouched.
                If Mac_t_4.Text = "" Then

                    Exit Sub
                End If
                If Not Escribir_mensaje_mac_term(Mac_t_4.Text) Then Exit Sub

                U_L_RFIDA_4.Text = Now.ToString + "  Reseteado"
                n_r_t_4.Text = Int(n_r_t_4.Text) + 1

            Case "5"
                If ip5.Text = "" Then

                    Exit Sub
                End If


                Escribir_ip_reset(ip5.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_5.Text) Then Exit Sub
                If Mac_t_5.Text = "" Then

                    Exit Sub
                End If
                U_L_RFIDA_5.Text = Now.ToString + "  Reseteado"
                n_r_t_5.Text = Int(n_r_t_5.Text) + 1

            Case "6"
                If ip6.Text = "" Then

                    Exit Sub
                End If


                Escribir_ip_reset(ip6.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_6.Text) Then Exit Sub
                If Mac_t_6.Text = "" Then

                    Exit Sub
                End If
                U_L_RFIDA_6.Text = Now.ToString + "  Reseteado"
                n_r_t_6.Text = Int(n_r_t_6.Text) + 1

            ' With no empty-IP check from here on, an empty ipN text is written to IP_reset.txt as
            ' it stands.
            Case "7"

                Escribir_ip_reset(ip7.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_7.Text) Then Exit Sub
                If Mac_t_7.Text = "" Then

                    Exit Sub
                End If
                U_L_RFIDA_7.Text = Now.ToString + "  Reseteado"
                n_r_t_7.Text = Int(n_r_t_7.Text) + 1

            Case "8"

                Escribir_ip_reset(ip8.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_8.Text) Then Exit Sub
                If Mac_t_8.Text = "" Then

                    Exit Sub
                End If

                U_L_RFIDA_8.Text = Now.ToString + "  Reseteado"
                n_r_t_8.Text = Int(n_r_t_8.Text) + 1

            Case "9"

                Escribir_ip_reset(ip9.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_9.Text) Then Exit Sub

                If Mac_t_9.Text = "" Then

                    Exit Sub
                End If
                U_L_RFIDA_9.Text = Now.ToString + "  Reseteado"
                n_r_t_9.Text = Int(n_r_t_9.Text) + 1

            Case "10"

                Escribir_ip_reset(ip10.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_10.Text) Then Exit Sub
                If Mac_t_10.Text = "" Then

                    Exit Sub
                End If
                U_L_RFIDA_10.Text = Now.ToString + "  Reseteado"
                n_r_t_10.Text = Int(n_r_t_10.Text) + 1

            Case "11"

                Escribir_ip_reset(ip11.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_11.Text) Then Exit Sub
                If Mac_t_11.Text = "" Then

                    Exit Sub
                End If
                U_L_RFIDA_11.Text = Now.ToString + "  Reseteado"
                n_r_t_11.Text = Int(n_r_t_11.Text) + 1

            Case "12"

                Escribir_ip_reset(ip12.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_12.Text) Then Exit Sub
                If Mac_t_12.Text = "" Then

                    Exit Sub
                End If
                U_L_RFIDA_12.Text = Now.ToString + "  Reseteado"
                n_r_t_12.Text = Int(n_r_t_12.Text) + 1

            Case "13"

                Escribir_ip_reset(ip13.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_13.Text) Then Exit Sub
                If Mac_t_13.Text = "" Then

                    Exit Sub
                End If
                U_L_RFIDA_13.Text = Now.ToString + "  Reseteado"
                n_r_t_13.Text = Int(n_r_t_13.Text) + 1

            Case "14"

                Escribir_ip_reset(ip14.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_14.Text) Then Exit Sub
                If Mac_t_14.Text = "" Then

                    Exit Sub
                End If
                U_L_RFIDA_14.Text = Now.ToString + "  Reseteado"
                n_r_t_14.Text = Int(n_r_t_14.Text) + 1

            Case "15"

                Escribir_ip_reset(ip15.Text)
                If Not Escribir_mensaje_mac_term(Mac_t_15.Text) Then Exit Sub

                If Mac_t_15.Text = "" Then

                    Exit Sub
                End If

                U_L_RFIDA_15.Text = Now.ToString + "  Reseteado"
                n_r_t_15.Text = Int(n_r_t_15.Text) + 1

        End Select

        ' With Wait set to True, Shell blocks the UI thread until ResetID32.exe exits or 2000 ms
        ' pass, whichever comes first; on timeout it returns while the process keeps running.
        Shell(Application.StartupPath & "\resources\ResetID32.exe", AppWinStyle.MinimizedFocus, True, 2000)

        ' matar_resetbio runs after the wait, whether the tool finished or timed out.
        matar_resetbio()

        ' Called with the same terminal text, including values that matched no Case above.
        recuperar_confiterminal_fast_solo_uno(terminal)
    End Sub
    ''' <summary>
    ''' Writes the IP for the reset to IP_reset.txt. A failed delete is ignored with no
    ''' notification, and errors from the open or the write throw out to reset_biomax.
    ''' </summary>
    Public Sub Escribir_ip_reset(ByVal valor As String)
        Dim archivoConfig As String = "c:\infobspr2\IP_reset.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
            Catch ex As Exception
            End Try
        End If
        Dim archivoW As FileStream
        archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
        Dim escritura As New StreamWriter(archivoW)
        escritura.Write(valor)
        escritura.Close()
    End Sub
    ''' <summary>
    ''' Splits a 12-character MAC into six 2-character files. "AABBCCDDEEFF" gives "AA" in MAC_1
    ''' through "FF" in MAC_6. Returns False, after a notification, when a file cannot be
    ''' rewritten, so the caller does not run the reset tool with another terminal's MAC.
    ''' </summary>
    Public Function Escribir_mensaje_mac_term(ByVal valor As String) As Boolean
        ' The six blocks below each take two characters of valor with Mid, at start positions 1,
        ' 3, 5, 7, 9 and 11.
        Dim archivoConfig As String = "c:\infobspr2\MAC_1.txt"
        Dim sMac As String
        ' A MAC file is written only when it already exists: a missing MAC_n.txt is skipped
        ' without a notification and the function can still return True. The delete and the write
        ' share one Try, so a failed delete returns False before anything is written to that file.
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)

                ' Separators are not removed, so "AA:BB:CC:DD:EE:FF" gives "AA", ":B", "B:" and so
                ' on. A short valor such as "AABBCC" fills MAC_1 to MAC_3 and leaves MAC_4 to
                ' MAC_6 empty.
                sMac = Mid(valor, 1, 2)
                Dim archivoW As FileStream
                archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
                Dim escritura As New StreamWriter(archivoW)
                escritura.Write(sMac)
                escritura.Close()

            Catch ex As Exception
                insertar_notificacion("Error Escribiendo archivo MAC: " & ex.ToString, "0")
                Return False
            End Try
        End If

        archivoConfig = "c:\infobspr2\MAC_2.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
                sMac = Mid(valor, 3, 2)
                Dim archivoW As FileStream
                archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
                Dim escritura As New StreamWriter(archivoW)
                escritura.Write(sMac)
                escritura.Close()
            Catch ex As Exception
                insertar_notificacion("Error Escribiendo archivo MAC: " & ex.ToString, "0")
                Return False
            End Try
        End If

        archivoConfig = "c:\infobspr2\MAC_3.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
                sMac = Mid(valor, 5, 2)
                Dim archivoW As FileStream
                archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
                Dim escritura As New StreamWriter(archivoW)
                escritura.Write(sMac)
                escritura.Close()
            Catch ex As Exception
                insertar_notificacion("Error Escribiendo archivo MAC: " & ex.ToString, "0")
                Return False
            End Try
        End If

        archivoConfig = "c:\infobspr2\MAC_4.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
                sMac = Mid(valor, 7, 2)
                Dim archivoW As FileStream
                archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
                Dim escritura As New StreamWriter(archivoW)
                escritura.Write(sMac)
                escritura.Close()
            Catch ex As Exception
                insertar_notificacion("Error Escribiendo archivo MAC: " & ex.ToString, "0")
                Return False
            End Try
        End If


        archivoConfig = "c:\infobspr2\MAC_5.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
                sMac = Mid(valor, 9, 2)
                Dim archivoW As FileStream
                archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
                Dim escritura As New StreamWriter(archivoW)
                escritura.Write(sMac)
                escritura.Close()
            Catch ex As Exception
                insertar_notificacion("Error Escribiendo archivo MAC: " & ex.ToString, "0")
                Return False
            End Try
        End If

        archivoConfig = "c:\infobspr2\MAC_6.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
                ' The sixth pair is characters 11 and 12; anything after the twelfth character is
                ' ignored.
                sMac = Mid(valor, 11, 2)
                Dim archivoW As FileStream
                archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
                Dim escritura As New StreamWriter(archivoW)
                escritura.Write(sMac)
                escritura.Close()
            Catch ex As Exception
                insertar_notificacion("Error Escribiendo archivo MAC: " & ex.ToString, "0")
                Return False
            End Try
        End If



        ' Also True when none of the six files existed and nothing was written.
        Return True
    End Function
    ''' <summary>
    ''' Same sequence as Escribir_mensaje_Display_A, targeting MensajeB.txt.
    ''' </summary>
    Public Sub Escribir_mensaje_Display_B(ByVal valor As String)
        Dim archivoConfig As String = "c:\infobspr2\MensajeB.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
            Catch ex As Exception
                insertar_notificacion("Error Eliminando archivo configuración: " & ex.ToString, "0")
            End Try
        End If
        Dim archivoW As FileStream
        archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
        Dim escritura As New StreamWriter(archivoW)
        escritura.Write(valor)
        escritura.Close()
    End Sub
    ''' <summary>
    ''' Targets Mensaje_duplo.txt with the same delete-then-write sequence.
    ''' </summary>
    Public Sub Escribir_mensaje_Display_dipluB(ByVal valor As String)
        Dim archivoConfig As String = "c:\infobspr2\Mensaje_duplo.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
            Catch ex As Exception
                insertar_notificacion("Error Eliminando archivo configuración: " & ex.ToString, "0")
            End Try
        End If
        Dim archivoW As FileStream
        archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
        Dim escritura As New StreamWriter(archivoW)
        escritura.Write(valor)
        escritura.Close()
    End Sub


    ''' <summary>
    ''' Targets Mensaje2.txt with the same delete-then-write sequence.
    ''' </summary>
    Public Sub Escribir_mensaje_Display_2(ByVal valor As String)
        Dim archivoConfig As String = "c:\infobspr2\Mensaje2.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
            Catch ex As Exception
                insertar_notificacion("Error Eliminando archivo configuración: " & ex.ToString, "0")
            End Try
        End If
        Dim archivoW As FileStream
        archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
        Dim escritura As New StreamWriter(archivoW)
        escritura.Write(valor)
        escritura.Close()
    End Sub
    ''' <summary>
    ''' Targets MensajeA2.txt with the same delete-then-write sequence.
    ''' </summary>
    Public Sub Escribir_mensaje_Display_A2(ByVal valor As String)
        Dim archivoConfig As String = "c:\infobspr2\MensajeA2.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
            Catch ex As Exception
                insertar_notificacion("Error Eliminando archivo configuración: " & ex.ToString, "0")
            End Try
        End If
        Dim archivoW As FileStream
        archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
        Dim escritura As New StreamWriter(archivoW)
        escritura.Write(valor)
        escritura.Close()
    End Sub
    ''' <summary>
    ''' Targets MensajeB2.txt with the same delete-then-write sequence.
    ''' </summary>
    Public Sub Escribir_mensaje_Display_B2(ByVal valor As String)
        Dim archivoConfig As String = "c:\infobspr2\MensajeB2.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
            Catch ex As Exception
                insertar_notificacion("Error Eliminando archivo configuración: " & ex.ToString, "0")
            End Try
        End If
        Dim archivoW As FileStream
        archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
        Dim escritura As New StreamWriter(archivoW)
        escritura.Write(valor)
        escritura.Close()
    End Sub
    ''' <summary>
    ''' Writes MensajeB_.txt, a separate file from MensajeB.txt written by
    ''' Escribir_mensaje_Display_B.
    ''' </summary>
    Public Sub Escribir_mensaje_Display_B_duplo(ByVal valor As String)
        Dim archivoConfig As String = "c:\infobspr2\MensajeB_.txt"
        If File.Exists(archivoConfig) = True Then 'si existe el archivo, lo borro
            Try
                File.Delete(archivoConfig)
            Catch ex As Exception
                insertar_notificacion("Error Eliminando archivo configuración: " & ex.ToString, "0")
            End Try
        End If
        Dim archivoW As FileStream
        archivoW = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Write)
        Dim escritura As New StreamWriter(archivoW)
        escritura.Write(valor)
        escritura.Close()
    End Sub
    ''' <summary>
    ''' Returns the first line of imalive_CP.dp with every double quote removed, or "" when anything
    ''' in the read throws.
    ''' </summary>
    Private Function leer_hora() As String
        Try


            Dim archivoConfig As String = "c:\infobspr2\configuracion\imalive_CP.dp"
            Dim archivoR As FileStream
            archivoR = File.Open(archivoConfig, FileMode.OpenOrCreate, FileAccess.Read)
            Dim lector As New StreamReader(archivoR)
            Dim strHora As String
            ' Only the first line is read. For an empty file ReadLine yields Nothing, which VB's =
            ' "" comparison in revision_cpower treats as empty.
            strHora = lector.ReadLine
            Dim leer1 As String = strHora
            lector.Close()
            ' Stripping quotes lets a value stored as a quoted string, such as "10:00:00" with its
            ' quotes, convert to a Date later.
            leer1 = Replace(leer1, """", "")
            Return leer1
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns dFin minus dInicio in whole seconds as text via Str, which prefixes a space for
    ''' non-negative values. For example, 10:00:00 to 10:01:31 gives " 91", and a dFin before
    ''' dInicio gives a negative number such as "-5".
    ''' </summary>
    Public Function sTiempo_segundos _
  (ByVal dInicio As Date, _
   ByVal dFin As Date) As String
        Dim sResultado As String
        sResultado = Str(DateDiff(DateInterval.Second, dInicio, dFin))

        sTiempo_segundos = sResultado
    End Function

    ''' <summary>
    ''' Compares the time in imalive_CP.dp with the clock and calls proceso_restart_cp when more
    ''' than 90 seconds have passed. Nothing happens when the file is empty, unreadable or holds
    ''' text that is not a date.
    ''' </summary>
    Public Sub revision_cpower()

        Dim h_imalive As Date
        Dim seg As Double

        ' en_proceso_rev_cpower keeps a second call from running while one is in progress. Every
        ' exit path below sets it back to False, including when the restart call throws.
        If (en_proceso_rev_cpower = True) Then
            Return
        Else
            en_proceso_rev_cpower = True
        End If


        Try
            ' leer_hora is called twice, so the file is read twice; an empty result ends the check
            ' without a restart.
            If leer_hora() = "" Then
                en_proceso_rev_cpower = False
                Return
            End If

            ' The string converts to Date under the current culture; text that does not parse
            ' throws into the Catch, which clears the flag and leaves.
            h_imalive = leer_hora()

        Catch

            en_proceso_rev_cpower = False
            Return

        End Try


        Try

            ' Now.ToString converts back to Date, dropping fractions of a second. The " 91"-style
            ' text from sTiempo_segundos then converts to Double for seg.
            seg = sTiempo_segundos(h_imalive, Now.ToString)
            ' The test is strictly greater, so an age of exactly 90 seconds does not restart but
            ' 91 does. A stored time in the future gives a negative age and no restart.
            If seg > 90 Then
                proceso_restart_cp()
            Else

            End If
        Catch

        End Try

        ' Reached after success and after any exception swallowed by the second Try, so the next
        ' call is not blocked.
        en_proceso_rev_cpower = False


    End Sub






#End Region

End Class
