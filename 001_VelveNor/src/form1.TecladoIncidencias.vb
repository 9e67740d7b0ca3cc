' Handles keypad entry of incidence numbers for fifteen fingerprint terminals on the form. Each
' terminal has its own KBIOMAXctlN control, a pair of bNenproceso flags, an incidence number, a
' tipo string and a timer. incidenciaN is called once per key. The first call shows the prompt.
' The next call either stores the typed number, switches that terminal's tipo to "Incidencia" and
' asks for a fingerprint, or, on "B" or a key that does not convert, falls back to "Fichaje" and
' starts the terminal's timer. The pedir_huella_termN routines send a fixed command over a UART,
' and terminal 1's event handlers route fingerprint and UART answers to TrataFP, the RFID tag
' routines or KBIOMAXctl1_OnTrack, depending on form fields and settings.
Imports System.Data.OleDb
Imports System.Data.DataSet
Imports System.Math
Imports System.Net.Mail


Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' First-stage flag for terminal 2. It is True after incidencia2 has shown the number prompt
    ''' and is waiting for the key that follows.
    ''' </summary>
    Dim b2enproceso As Boolean
    ''' <summary>
    ''' Second-stage flag for terminal 2. It is True once incidencia2 has accepted a number and
    ''' asked for the fingerprint; while it stays True, further keys after the prompt do nothing.
    ''' </summary>
    Dim b2enproceso2 As Boolean

    Dim b3enproceso2 As Boolean
    Dim b3enproceso3 As Boolean

    ''' <summary>
    ''' Terminals 3 to 15 follow the same scheme as terminal 2: bNenproceso marks the prompt stage
    ''' and bNenproceso2 marks an accepted number, each read and written only by the matching
    ''' incidenciaN here.
    ''' </summary>
    Dim b14enproceso2 As Boolean
    Dim b14enproceso As Boolean
    Dim b15enproceso2 As Boolean
    Dim b13enproceso As Boolean
    Dim b13enproceso2 As Boolean
    Dim b15enproceso As Boolean
    Dim b15enproceso3 As Boolean
    Dim b12enproceso2 As Boolean
    Dim b11enproceso3 As Boolean
    Dim b12enproceso3 As Boolean
    Dim b12enproceso As Boolean

    Dim b13enproceso3 As Boolean

    Dim b14enproceso3 As Boolean

    Dim b4enproceso2 As Boolean
    Dim b4enproceso3 As Boolean
    Dim b4enproceso As Boolean

    Dim b5enproceso2 As Boolean

    Dim b5enproceso3 As Boolean
    Dim b5enproceso As Boolean
    ''' <summary>
    ''' Mode string for terminal 5, set by incidencia5 to "Incidencia" after a valid number and back
    ''' to "Fichaje" on cancel or an unrecognised key.
    ''' </summary>
    Dim tipo5 As String
    Dim b6enproceso2 As Boolean
    Dim b6enproceso3 As Boolean
    Dim b6enproceso As Boolean
    Dim b7enproceso2 As Boolean
    Dim b7enproceso3 As Boolean
    Dim b7enproceso As Boolean
    Dim b8enproceso2 As Boolean
    Dim b8enproceso3 As Boolean
    Dim b8enproceso As Boolean
    Dim b9enproceso2 As Boolean
    Dim b9enproceso3 As Boolean
    Dim b9enproceso As Boolean
    Dim b10enproceso As Boolean
    Dim b11enproceso2 As Boolean
    Dim b11enproceso As Boolean
    Dim b10enproceso2 As Boolean
    Dim b10enproceso3 As Boolean
    ''' <summary>
    ''' First-stage flag for terminal 1, which uses enproceso and enproceso2 in place of a b1
    ''' prefix.
    ''' </summary>
    Dim enproceso As Boolean
    Dim b3enproceso As Boolean

    ''' <summary>
    ''' Terminal 1's incidence number, written by incidencia and read by anotar_fichaje. The
    ''' other terminals keep theirs in inci_term2 .. inci_term15.
    ''' </summary>
    Public inci As Integer
    ''' <summary>
    ''' Second-stage flag for terminal 1, set when incidencia accepts a number and cleared on cancel
    ''' or error.
    ''' </summary>
    Dim enproceso2 As Boolean


    ''' <summary>
    ''' Two-step keypad handler for terminal 1. The first call shows the prompt whatever key
    ''' arrived. The second call stores the key as the incidence number, or cancels on "B". For
    ''' example, the keys "5" then "3" show the prompt, then store inci = 3 and set tipo to
    ''' "Incidencia". The keys "5" then "B" instead start Timer2 and set tipo to "Fichaje".
    ''' </summary>
    Public Sub incidencia(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        ' The key that opens the prompt is not used as a number; only the key after it is read.
        If enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl1.WriteDisplay2(texto, 35, 2)
            enproceso = True
        Else
            ' If enproceso2 is already True, the call falls through to the empty Else and changes
            ' nothing.
            If enproceso2 = False Then
                ' "B" is the cancel key, matching the "Salir" shown at the end of the prompt.
                If tecla <> "B" Then
                    ' The error handler is armed only on this branch, so only a failure while
                    ' converting or displaying the number reaches ErrorTecla.
                    On Error GoTo ErrorTecla
                    ' The string key is converted implicitly to Integer. A non-numeric key such as
                    ' "A" raises an error here and jumps to ErrorTecla before tipo or the flags
                    ' change.
                    inci = tecla
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl1.WriteDisplay2(texto, 35, 2)
                    tipo = "Incidencia"
                    enproceso2 = True
                    ' Clearing enproceso after a success means the next key reopens the prompt
                    ' while enproceso2 stays True. The key after that then lands in the empty Else
                    ' branch.
                    enproceso = False
                Else
                    ' On cancel, both flags are cleared so the next key starts a fresh prompt, and
                    ' tipo returns to "Fichaje".
                    Timer2.Enabled = True
                    enproceso = False
                    enproceso2 = False
                    tipo = "Fichaje"
                End If

            Else
            End If
        End If
        ' Disarms the handler and leaves before ErrorTecla, so the normal path never shows the "No
        ' Reconocida" message.
        On Error GoTo 0
        Exit Sub
' Reached only from the conversion step. It shows the rejection, resets both flags and tipo to the
' "Fichaje" state, and starts the same timer as a cancel.
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl1.WriteDisplay2(texto, 35, 2)
        enproceso = False
        enproceso2 = False

        Timer2.Enabled = True
        On Error GoTo 0
        tipo = "Fichaje"

    End Sub

    ''' <summary>
    ''' Same steps as incidencia, for terminal 2, using b2enproceso, b2enproceso2, tipo2 and
    ''' inci_term2. Cancel and error start Timer3.
    ''' </summary>
    Public Sub incidencia2(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b2enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl2.WriteDisplay2(texto, 35, 2)
            b2enproceso = True
        Else
            If b2enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    ' CInt throws on a key such as "A", sending control to ErrorTecla with
                    ' inci_term2 left at its previous value.
                    inci_term2 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl2.WriteDisplay2(texto, 35, 2)
                    tipo2 = "Incidencia"
                    b2enproceso2 = True
                    b2enproceso = False
                Else
                    Timer3.Enabled = True
                    b2enproceso = False
                    b2enproceso2 = False
                    tipo2 = "Fichaje"
                End If

            Else
            End If
        End If
        ' Leaves before the ErrorTecla label, so the handler code runs only after a conversion
        ' failure.
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl2.WriteDisplay2(texto, 35, 2)
        b2enproceso = False
        b2enproceso2 = False

        Timer3.Enabled = True
        tipo2 = "Fichaje"
    End Sub
    ''' <summary>
    ''' Terminal 3 version of incidencia. It uses KBIOMAXctl3, b3enproceso and b3enproceso2, stores
    ''' the number in inci_term3, sets tipo3, and starts Timer4 on cancel or error.
    ''' </summary>
    Public Sub incidencia3(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b3enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl3.WriteDisplay2(texto, 35, 2)
            b3enproceso = True
        Else
            If b3enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    ' A non-numeric key makes CInt fail here, and ErrorTecla resets terminal 3 to
                    ' "Fichaje".
                    inci_term3 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl3.WriteDisplay2(texto, 35, 2)
                    tipo3 = "Incidencia"
                    b3enproceso2 = True
                    b3enproceso = False
                Else
                    Timer4.Enabled = True
                    b3enproceso = False
                    b3enproceso2 = False
                    tipo3 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl3.WriteDisplay2(texto, 35, 2)
        b3enproceso = False
        b3enproceso2 = False

        Timer4.Enabled = True
        On Error GoTo 0
        tipo3 = "Fichaje"
    End Sub
    ''' <summary>
    ''' Terminal 4 version of incidencia. It uses KBIOMAXctl4 and the b4 flags, writes inci_term4
    ''' and tipo4, and starts Timer5 on cancel or error.
    ''' </summary>
    Public Sub incidencia4(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b4enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl4.WriteDisplay2(texto, 35, 2)
            b4enproceso = True
        Else
            If b4enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    ' A non-numeric key makes CInt fail here, jumping to ErrorTecla below.
                    inci_term4 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl4.WriteDisplay2(texto, 35, 2)
                    tipo4 = "Incidencia"
                    b4enproceso2 = True
                    b4enproceso = False
                Else
                    Timer5.Enabled = True
                    b4enproceso = False
                    b4enproceso2 = False
                    tipo4 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl4.WriteDisplay2(texto, 35, 2)
        b4enproceso = False
        b4enproceso2 = False

        Timer5.Enabled = True
        On Error GoTo 0
        tipo4 = "Fichaje"
    End Sub
    ''' <summary>
    ''' Terminal 5 version of incidencia. It uses KBIOMAXctl5 and the b5 flags, writes inci_term5
    ''' and the tipo5 field declared above, and starts Timer6 on cancel or error.
    ''' </summary>
    Public Sub incidencia5(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b5enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl5.WriteDisplay2(texto, 35, 2)
            b5enproceso = True
        Else
            If b5enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    ' CInt("7") stores 7. A key that does not convert jumps to ErrorTecla with
                    ' inci_term5 unchanged.
                    inci_term5 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl5.WriteDisplay2(texto, 35, 2)
                    tipo5 = "Incidencia"
                    b5enproceso2 = True
                    b5enproceso = False
                Else
                    Timer6.Enabled = True
                    b5enproceso = False
                    b5enproceso2 = False
                    tipo5 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl5.WriteDisplay2(texto, 35, 2)
        b5enproceso = False
        b5enproceso2 = False

        Timer6.Enabled = True
        On Error GoTo 0
        tipo5 = "Fichaje"
    End Sub

    ''' <summary>
    ''' Terminal 6 version of incidencia. It uses KBIOMAXctl6 and the b6 flags, writes inci_term6
    ''' and tipo6, and starts Timer12 on cancel or error; the timer numbers jump from Timer6 to
    ''' Timer12 here.
    ''' </summary>
    Public Sub incidencia6(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b6enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl6.WriteDisplay2(texto, 35, 2)
            b6enproceso = True
        Else
            If b6enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    inci_term6 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl6.WriteDisplay2(texto, 35, 2)
                    tipo6 = "Incidencia"
                    b6enproceso2 = True
                    b6enproceso = False
                Else
                    Timer12.Enabled = True
                    b6enproceso = False
                    b6enproceso2 = False
                    tipo6 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl6.WriteDisplay2(texto, 35, 2)
        b6enproceso = False
        b6enproceso2 = False

        Timer12.Enabled = True
        On Error GoTo 0
        tipo6 = "Fichaje"
    End Sub

    ''' <summary>
    ''' Terminal 7 version of incidencia. It uses KBIOMAXctl7 and the b7 flags, writes inci_term7
    ''' and tipo7, and starts Timer13 on cancel or error.
    ''' </summary>
    Public Sub incidencia7(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b7enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl7.WriteDisplay2(texto, 35, 2)
            b7enproceso = True
        Else
            If b7enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    inci_term7 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl7.WriteDisplay2(texto, 35, 2)
                    tipo7 = "Incidencia"
                    b7enproceso2 = True
                    b7enproceso = False
                Else
                    Timer13.Enabled = True
                    b7enproceso = False
                    b7enproceso2 = False
                    tipo7 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl7.WriteDisplay2(texto, 35, 2)
        b7enproceso = False
        b7enproceso2 = False

        Timer13.Enabled = True
        On Error GoTo 0
        tipo7 = "Fichaje"
    End Sub

    ''' <summary>
    ''' Terminal 8 version of incidencia. It uses KBIOMAXctl8 and the b8 flags, writes inci_term8
    ''' and tipo8, and starts Timer14 on cancel or error.
    ''' </summary>
    Public Sub incidencia8(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b8enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl8.WriteDisplay2(texto, 35, 2)
            b8enproceso = True
        Else
            If b8enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    inci_term8 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl8.WriteDisplay2(texto, 35, 2)
                    tipo8 = "Incidencia"
                    b8enproceso2 = True
                    b8enproceso = False
                Else
                    Timer14.Enabled = True
                    b8enproceso = False
                    b8enproceso2 = False
                    tipo8 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl8.WriteDisplay2(texto, 35, 2)
        b8enproceso = False
        b8enproceso2 = False

        Timer14.Enabled = True
        On Error GoTo 0
        tipo8 = "Fichaje"
    End Sub

    ''' <summary>
    ''' Terminal 9 version of incidencia. It uses KBIOMAXctl9 and the b9 flags, writes inci_term9
    ''' and tipo9, and starts Timer15 on cancel or error.
    ''' </summary>
    Public Sub incidencia9(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b9enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl9.WriteDisplay2(texto, 35, 2)
            b9enproceso = True
        Else
            If b9enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    inci_term9 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl9.WriteDisplay2(texto, 35, 2)
                    tipo9 = "Incidencia"
                    b9enproceso2 = True
                    b9enproceso = False
                Else
                    Timer15.Enabled = True
                    b9enproceso = False
                    b9enproceso2 = False
                    tipo9 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl9.WriteDisplay2(texto, 35, 2)
        b9enproceso = False
        b9enproceso2 = False

        Timer15.Enabled = True
        On Error GoTo 0
        tipo9 = "Fichaje"
    End Sub

    ''' <summary>
    ''' Terminal 10 version of incidencia. It uses KBIOMAXctl10 and the b10 flags, writes
    ''' inci_term10 and tipo10, and starts Timer16 on cancel or error.
    ''' </summary>
    Public Sub incidencia10(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b10enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl10.WriteDisplay2(texto, 35, 2)
            b10enproceso = True
        Else
            If b10enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    inci_term10 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl10.WriteDisplay2(texto, 35, 2)
                    tipo10 = "Incidencia"
                    b10enproceso2 = True
                    b10enproceso = False
                Else
                    Timer16.Enabled = True
                    b10enproceso = False
                    b10enproceso2 = False
                    tipo10 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl10.WriteDisplay2(texto, 35, 2)
        b10enproceso = False
        b10enproceso2 = False

        Timer16.Enabled = True
        On Error GoTo 0
        tipo10 = "Fichaje"
    End Sub

    ''' <summary>
    ''' Terminal 11 version of incidencia. It uses KBIOMAXctl11 and the b11 flags, writes
    ''' inci_term11 and tipo11, and starts Timer17 on cancel or error.
    ''' </summary>
    Public Sub incidencia11(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b11enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl11.WriteDisplay2(texto, 35, 2)
            b11enproceso = True
        Else
            If b11enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    inci_term11 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl11.WriteDisplay2(texto, 35, 2)
                    tipo11 = "Incidencia"
                    b11enproceso2 = True
                    b11enproceso = False
                Else
                    Timer17.Enabled = True
                    b11enproceso = False
                    b11enproceso2 = False
                    tipo11 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl11.WriteDisplay2(texto, 35, 2)
        b11enproceso = False
        b11enproceso2 = False

        Timer17.Enabled = True
        On Error GoTo 0
        tipo11 = "Fichaje"
    End Sub

    ''' <summary>
    ''' Terminal 12 version of incidencia. It uses KBIOMAXctl12 and the b12 flags, writes
    ''' inci_term12 and tipo12, and starts Timer18 on cancel or error.
    ''' </summary>
    Public Sub incidencia12(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b12enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl12.WriteDisplay2(texto, 35, 2)
            b12enproceso = True
        Else
            If b12enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    inci_term12 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl12.WriteDisplay2(texto, 35, 2)
                    tipo12 = "Incidencia"
                    b12enproceso2 = True
                    b12enproceso = False
                Else
                    Timer18.Enabled = True
                    b12enproceso = False
                    b12enproceso2 = False
                    tipo12 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl12.WriteDisplay2(texto, 35, 2)
        b12enproceso = False
        b12enproceso2 = False

        Timer18.Enabled = True
        On Error GoTo 0
        tipo12 = "Fichaje"
    End Sub

    ''' <summary>
    ''' Terminal 13 version of incidencia. It uses KBIOMAXctl13 and the b13 flags, writes
    ''' inci_term13 and tipo13, and starts Timer19 on cancel or error.
    ''' </summary>
    Public Sub incidencia13(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b13enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl13.WriteDisplay2(texto, 35, 2)
            b13enproceso = True
        Else
            If b13enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    inci_term13 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl13.WriteDisplay2(texto, 35, 2)
                    tipo13 = "Incidencia"
                    b13enproceso2 = True
                    b13enproceso = False
                Else
                    Timer19.Enabled = True
                    b13enproceso = False
                    b13enproceso2 = False
                    tipo13 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl13.WriteDisplay2(texto, 35, 2)
        b13enproceso = False
        b13enproceso2 = False

        Timer19.Enabled = True
        On Error GoTo 0
        tipo13 = "Fichaje"
    End Sub

    ''' <summary>
    ''' Terminal 14 version of incidencia. It uses KBIOMAXctl14 and the b14 flags, writes
    ''' inci_term14 and tipo14, and starts Timer20 on cancel or error.
    ''' </summary>
    Public Sub incidencia14(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b14enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl14.WriteDisplay2(texto, 35, 2)
            b14enproceso = True
        Else
            If b14enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    inci_term14 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl14.WriteDisplay2(texto, 35, 2)
                    tipo14 = "Incidencia"
                    b14enproceso2 = True
                    b14enproceso = False
                Else
                    Timer20.Enabled = True
                    b14enproceso = False
                    b14enproceso2 = False
                    tipo14 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl14.WriteDisplay2(texto, 35, 2)
        b14enproceso = False
        b14enproceso2 = False

        Timer20.Enabled = True
        On Error GoTo 0
        tipo14 = "Fichaje"
    End Sub

    ''' <summary>
    ''' Terminal 15 version of incidencia. It uses KBIOMAXctl15 and the b15 flags, writes
    ''' inci_term15 and tipo15, and starts Timer21 on cancel or error. In every version, the timer
    ''' number equals the terminal number plus one for terminals 1 to 5, and plus six for terminals
    ''' 6 to 15.
    ''' </summary>
    Public Sub incidencia15(ByVal tecla As String)
        Dim ret As Byte
        Dim texto As String
        If b15enproceso = False Then
            texto = "Incidencia Numero?                Salir"
            ret = KBIOMAXctl15.WriteDisplay2(texto, 35, 2)
            b15enproceso = True
        Else
            If b15enproceso2 = False Then
                If tecla <> "B" Then
                    On Error GoTo ErrorTecla
                    inci_term15 = CInt(tecla)
                    texto = "Incidencia N: " + tecla + "     Ponga su huella"
                    ret = KBIOMAXctl15.WriteDisplay2(texto, 35, 2)
                    tipo15 = "Incidencia"
                    b15enproceso2 = True
                    b15enproceso = False
                Else
                    Timer21.Enabled = True
                    b15enproceso = False
                    b15enproceso2 = False
                    tipo15 = "Fichaje"
                End If

            Else
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorTecla:
        texto = "Incidencia           No Reconocida"
        ret = KBIOMAXctl15.WriteDisplay2(texto, 35, 2)
        b15enproceso = False
        b15enproceso2 = False

        Timer21.Enabled = True
        On Error GoTo 0
        tipo15 = "Fichaje"
    End Sub

    ''' <summary>
    ''' Sends the fixed command string to terminal 1 through KBIOMAXctl1.OutputUART. Unlike the
    ''' other pedir_huella_termN routines, it takes the UART as a String argument, defaulting to
    ''' "1".
    ''' </summary>
    Private Sub pedir_huella_term1(Optional ByVal N_UART As String = "1")
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ' N_UART is passed as given, so a caller can target another UART of terminal 1. OutputDat
        ' starts empty for the call.
        ret = KBIOMAXctl1.OutputUART(N_UART, InputDat, OutputDat)
    End Sub
    ''' <summary>
    ''' Same request for terminal 2, always on UART 1. The other pedir_huella_termN variants differ only in
    ''' which control they use, and 3 to 5 come after 15 in the file.
    ''' </summary>
    Private Sub pedir_huella_term2()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl2.OutputUART(1, InputDat, OutputDat)
    End Sub

    Private Sub pedir_huella_term6()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl6.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term7()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl7.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term8()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl8.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term9()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl9.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term10()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl10.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term11()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl11.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term12()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl12.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term13()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl13.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term14()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl14.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term15()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl15.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term3()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl3.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term4()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl4.OutputUART(1, InputDat, OutputDat)
    End Sub
    Private Sub pedir_huella_term5()
        Dim ret As Byte
        Dim InputDat As String
        Dim OutputDat As String

        InputDat = "FIM16" 'defaultInputDat

        OutputDat = ""

        If InputDat = "" Then Exit Sub 'Exit sub if Ins.Data = ""

        ret = KBIOMAXctl5.OutputUART(1, InputDat, OutputDat)
    End Sub


    ''' <summary>
    ''' Each fingerprint answer from terminal 1 goes to TrataFP with its instruction and data
    ''' unchanged.
    ''' </summary>
    Private Sub KBIOMAXctl1_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl1.AnsInputFP
        TrataFP(Ins, Data)
    End Sub

    ''' <summary>
    ''' Handles every UART answer from terminal 1 and chooses a path. When rfact_1 is "1", the data
    ''' goes to the RFID tag routines and a relay is pulsed. Otherwise it goes to
    ''' KBIOMAXctl1_OnTrack or, after choosing puerta from the UART number, to TrataFP. The act_T1
    ''' indicator is green while this runs and the N_e_T1 counter grows by one per event.
    ''' </summary>
    Private Sub KBIOMAXctl1_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl1.AnsInputUART
        ' Turns the activity indicator green for the duration of the handler. It is set back to
        ' white at the end.
        act_T1.BackColor = Color.Green

        Try
            ' Int raises on non-numeric text, for example an empty box. The empty Catch then
            ' leaves the counter as it was and processing continues.
            N_e_T1.Text = Int(N_e_T1.Text) + 1
            ' Repaints the form at once so the green indicator and the new count show while the
            ' rest of the handler runs.
            Me.Refresh()
        Catch
        End Try

        Try
            ' The text "1" in rfact_1 selects RFID handling for terminal 1. Any other text takes
            ' the reader or fingerprint path below.
            If rfact_1.Text = "1" Then

                If My.Settings.Modo_Archivo_RFID = "1" Then
                    ' Builds one line from z_rfid_1, the first 21 characters of Data, IE_rfid_1
                    ' and "1". For example, a 30-character Data contributes only its first 21
                    ' characters, and a shorter Data contributes all of it.
                    Escribir_Archivo_tag(z_rfid_1.Text & Mid(Data, 1, 21) & IE_rfid_1.Text + "1")
                Else
                    ' With file mode off, the same zone, raw data, IE value and terminal "1" go to
                    ' gestion_lectura_tag as separate arguments.
                    gestion_lectura_tag(z_rfid_1.Text, Data, IE_rfid_1.Text, "1")
                End If
                Dim rel As Byte
                ' Pulses a relay after either RFID branch. The relay index comes from the selected
                ' item of n_r_rfid_1, and the second argument is ten times the numeric value of
                ' s_r_rfid_1, so "3" gives 30.
                rel = KBIOMAXctl1.ActivateRelay(Val(tipo_term.n_r_rfid_1.SelectedIndex), Val(tipo_term.s_r_rfid_1.Text) * 10)

            Else

                ' When the lector_uart_gen setting is "1", the data goes to KBIOMAXctl1_OnTrack
                ' and puerta is left untouched.
                If My.Settings.lector_uart_gen = "1" Then
                    KBIOMAXctl1_OnTrack(Data)
                Else

                    ' The Byte NumUART is compared with string cases through implicit conversion.
                    ' UART 1 gives puerta "1", UARTs 0 and 2 give puerta "2", and each case logs a
                    ' notification.
                    Select Case NumUART
                        Case "0"
                            puerta = "2"
                            insertar_notificacion("_AnsImputUart - NumUart: " & NumUART & " Puerta " & puerta, "0")
                        Case "1"
                            puerta = "1"
                            insertar_notificacion("_AnsImputUart - NumUart: " & NumUART & " Puerta " & puerta, "0")
                        Case "2"
                            puerta = "2"
                            insertar_notificacion("_AnsImputUart - NumUart: " & NumUART & " Puerta " & puerta, "0")
                        ' Any other UART number only logs, so puerta keeps whatever value it held
                        ' from an earlier event.
                        Case Else
                            insertar_notificacion("_AnsImputUart - NumUart: " & NumUART, "0")
                    End Select

                    ' Runs after puerta is set, so TrataFP is called with the door chosen for this
                    ' UART already in place.
                    TrataFP(Ins, Data)
                End If

            End If

        Catch ex As Exception
            insertar_notificacion("Terminal 1 AnsInputUART: " & ex.ToString(), "0")
        End Try

        ' Reached on both the normal and the exception path, since the Try above catches
        ' everything, so the indicator always returns to white.
        act_T1.BackColor = Color.White


    End Sub


End Class
