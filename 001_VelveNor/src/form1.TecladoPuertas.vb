' Runs a two-step keypad dialog on each of fifteen terminal controls to choose a door to open, and
' handles serial input from terminal 2. Each accesoN method is called once per key and keeps its
' state in a pair of Boolean flags. The first call shows the door prompt. The next key either
' stores the door number, sets the matching tipoN to "acceso" and asks for a fingerprint, or, for
' "B", clears the flags and starts that terminal's timer. A key that cannot be stored as a door
' number jumps to the rr label, which shows an unrecognized-door message and resets the flags.
' Terminal 2's UART handler sends each read either to relay activation plus RFID tag handling or
' to fingerprint or track processing, chosen by a form field and application settings.
Imports System.IO.Ports
Imports System.Threading
Imports System.Management
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.text
Imports System.Drawing.Color
Imports System.Web.mail
Imports System.Data.SqlTypes
Imports System.Drawing.Drawing2D
Imports System.Media

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Private term As String
    ''' <summary>
    ''' Terminal N (2 to 15) has a pair of flags. bNenprocesoa True means the door prompt is showing
    ''' and the next key is awaited. bNenprocesoa2 True means a door number has been accepted. Both
    ''' start False, so the first key only opens the prompt.
    ''' </summary>
    Private b14enprocesoa2 As Boolean
    Private b15enprocesoa2 As Boolean
    Private b13enprocesoa2 As Boolean
    Private b12enprocesoa2 As Boolean
    Private b12enprocesoa As Boolean
    Private b4enprocesoa As Boolean
    Private b4enprocesoa2 As Boolean
    Private b5enprocesoa As Boolean
    Private b5enprocesoa2 As Boolean
    ''' <summary>
    ''' Door chosen on terminal 5. Because the field is an Integer, assigning a key such as "3"
    ''' stores 3, while a key such as "A" raises a conversion error that acceso5 sends to its rr
    ''' label.
    ''' </summary>
    Private puerta5 As Integer
    Private b6enprocesoa As Boolean
    Private b6enprocesoa2 As Boolean
    Private b7enprocesoa As Boolean
    Private b7enprocesoa2 As Boolean
    Private b8enprocesoa As Boolean
    Private b8enprocesoa2 As Boolean
    Private b9enprocesoa As Boolean
    Private b9enprocesoa2 As Boolean
    Private b11enprocesoa2 As Boolean
    Private b11enprocesoa As Boolean
    Private b10enprocesoa2 As Boolean
    Private b10enprocesoa As Boolean
    Private b15enprocesoa As Boolean
    Private b14enprocesoa As Boolean
    Private b13enprocesoa As Boolean
    Private b2enprocesoa As Boolean
    Private b3enprocesoa As Boolean
    Private b3enprocesoa2 As Boolean
    ''' <summary>
    ''' Terminal 1's flag pair, used by acceso. It has the same meaning as the numbered pairs,
    ''' without a number prefix.
    ''' </summary>
    Private enprocesoa As Boolean
    Private enprocesoa2 As Boolean

    ''' <summary>
    ''' Trace for terminal 1: the first call, with any key, shows the prompt and sets enprocesoa. A
    ''' following "3" stores puerta, shows "Abrir Puerta N: 3     Ponga su huella", sets
    ''' enprocesoa2, clears enprocesoa and sets tipo. Once enprocesoa2 is True, the next key shows
    ''' the prompt again, and later keys change nothing here until that flag is cleared.
    ''' </summary>
    Public Sub acceso(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        ' The key passed on this call is ignored; it only opens the prompt.
        If enprocesoa = False Then
            ' The runs of spaces are part of the text sent to the display. "Salir" labels the
            ' exit, which the code handles as the "B" key.
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl1.WriteDisplay2(mostrar, 35, 2)
            enprocesoa = True
        Else
            If enprocesoa2 = False Then
                ' Every key other than "B", including other letters, is taken as a door number.
                If tecla <> "B" Then
                    ' Error trapping starts only here, so a failure in the first prompt write is
                    ' not sent to rr.
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    ' If this assignment fails to convert the key, control jumps to rr before the
                    ' display, flags or tipo change, so tipo keeps its earlier value.
                    puerta = tecla
                    nn = KBIOMAXctl1.WriteDisplay2(mostrar, 35, 2)
                    ' Swapping the flags ends the prompt and marks the door as chosen, so the next
                    ' call does not take another door number.
                    enprocesoa2 = True
                    enprocesoa = False
                    tipo = "acceso"
                Else
                    ' Timers do not share the terminal's number. Terminals 1 to 5 use Timer2 to
                    ' Timer6, and terminals 6 to 15 use Timer12 to Timer21; this same timer is
                    ' also started on the error path.
                    Timer2.Enabled = True
                    enprocesoa = False
                    enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
' On the error path, both flags are reset and the same timer as the "B" exit is started, so the
' dialog starts over from the prompt.
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl1.WriteDisplay2(mostrar, 35, 2)
        enprocesoa = False
        enprocesoa2 = False
        Timer2.Enabled = True
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Same dialog as acceso for terminal 2, using KBIOMAXctl2, the b2 flags, puerta2, tipo2 and
    ''' Timer3.
    ''' </summary>
    Public Sub acceso2(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b2enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl2.WriteDisplay2(mostrar, 35, 2)
            b2enprocesoa = True
        Else
            If b2enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    ' A conversion error here jumps to rr, which shows the unrecognized-door
                    ' message on terminal 2.
                    puerta2 = tecla
                    nn = KBIOMAXctl2.WriteDisplay2(mostrar, 35, 2)
                    b2enprocesoa2 = True
                    b2enprocesoa = False
                    tipo2 = "acceso"
                Else
                    Timer3.Enabled = True
                    b2enprocesoa = False
                    b2enprocesoa2 = False
                End If
            End If
        End If
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl2.WriteDisplay2(mostrar, 35, 2)
        b2enprocesoa = False
        b2enprocesoa2 = False
        Timer3.Enabled = True
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 4, using KBIOMAXctl4, the b4 flags, puerta4, tipo4 and Timer5.
    ''' </summary>
    Public Sub acceso4(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b4enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl4.WriteDisplay2(mostrar, 35, 2)
            b4enprocesoa = True
        Else
            If b4enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta4 = tecla
                    nn = KBIOMAXctl4.WriteDisplay2(mostrar, 35, 2)
                    b4enprocesoa2 = True
                    b4enprocesoa = False
                    tipo4 = "acceso"
                Else
                    Timer5.Enabled = True
                    b4enprocesoa = False
                    b4enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl4.WriteDisplay2(mostrar, 35, 2)
        b4enprocesoa = False
        b4enprocesoa2 = False
        Timer5.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 5. The chosen door lands in the Integer field puerta5 declared
    ''' above.
    ''' </summary>
    Public Sub acceso5(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b5enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl5.WriteDisplay2(mostrar, 35, 2)
            b5enprocesoa = True
        Else
            If b5enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    ' A key "7" converts to 7. A non-digit key fails the Integer conversion and
                    ' goes to rr.
                    puerta5 = tecla
                    nn = KBIOMAXctl5.WriteDisplay2(mostrar, 35, 2)
                    b5enprocesoa2 = True
                    b5enprocesoa = False
                    tipo5 = "acceso"
                Else
                    Timer6.Enabled = True
                    b5enprocesoa = False
                    b5enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl5.WriteDisplay2(mostrar, 35, 2)
        b5enprocesoa = False
        b5enprocesoa2 = False
        Timer6.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 6, using KBIOMAXctl6 and Timer12. From this terminal on, the timer
    ''' number is the terminal number plus six.
    ''' </summary>
    Public Sub acceso6(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b6enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl6.WriteDisplay2(mostrar, 35, 2)
            b6enprocesoa = True
        Else
            If b6enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta6 = tecla
                    nn = KBIOMAXctl6.WriteDisplay2(mostrar, 35, 2)
                    b6enprocesoa2 = True
                    b6enprocesoa = False
                    tipo6 = "acceso"
                Else
                    Timer12.Enabled = True
                    b6enprocesoa = False
                    b6enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl6.WriteDisplay2(mostrar, 35, 2)
        b6enprocesoa = False
        b6enprocesoa2 = False
        Timer12.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 7, using KBIOMAXctl7, the b7 flags, puerta7, tipo7 and Timer13.
    ''' </summary>
    Public Sub acceso7(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b7enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl7.WriteDisplay2(mostrar, 35, 2)
            b7enprocesoa = True
        Else
            If b7enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta7 = tecla
                    nn = KBIOMAXctl7.WriteDisplay2(mostrar, 35, 2)
                    b7enprocesoa2 = True
                    b7enprocesoa = False
                    tipo7 = "acceso"
                Else
                    Timer13.Enabled = True
                    b7enprocesoa = False
                    b7enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl7.WriteDisplay2(mostrar, 35, 2)
        b7enprocesoa = False
        b7enprocesoa2 = False
        Timer13.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 8, using KBIOMAXctl8, the b8 flags, puerta8, tipo8 and Timer14.
    ''' </summary>
    Public Sub acceso8(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b8enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl8.WriteDisplay2(mostrar, 35, 2)
            b8enprocesoa = True
        Else
            If b8enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta8 = tecla
                    nn = KBIOMAXctl8.WriteDisplay2(mostrar, 35, 2)
                    b8enprocesoa2 = True
                    b8enprocesoa = False
                    tipo8 = "acceso"
                Else
                    Timer14.Enabled = True
                    b8enprocesoa = False
                    b8enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl8.WriteDisplay2(mostrar, 35, 2)
        b8enprocesoa = False
        b8enprocesoa2 = False
        Timer14.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 9, using KBIOMAXctl9, the b9 flags, puerta9, tipo9 and Timer15.
    ''' </summary>
    Public Sub acceso9(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b9enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl9.WriteDisplay2(mostrar, 35, 2)
            b9enprocesoa = True
        Else
            If b9enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta9 = tecla
                    nn = KBIOMAXctl9.WriteDisplay2(mostrar, 35, 2)
                    b9enprocesoa2 = True
                    b9enprocesoa = False
                    tipo9 = "acceso"
                Else
                    Timer15.Enabled = True
                    b9enprocesoa = False
                    b9enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl9.WriteDisplay2(mostrar, 35, 2)
        b9enprocesoa = False
        b9enprocesoa2 = False
        Timer15.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 11, using KBIOMAXctl11, the b11 flags, puerta11, tipo11 and
    ''' Timer17.
    ''' </summary>
    Public Sub acceso11(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b11enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl11.WriteDisplay2(mostrar, 35, 2)
            b11enprocesoa = True
        Else
            If b11enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta11 = tecla
                    nn = KBIOMAXctl11.WriteDisplay2(mostrar, 35, 2)
                    b11enprocesoa2 = True
                    b11enprocesoa = False
                    tipo11 = "acceso"
                Else
                    Timer17.Enabled = True
                    b11enprocesoa = False
                    b11enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl11.WriteDisplay2(mostrar, 35, 2)
        b11enprocesoa = False
        b11enprocesoa2 = False
        Timer17.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 12, using KBIOMAXctl12, the b12 flags, puerta12, tipo12 and
    ''' Timer18.
    ''' </summary>
    Public Sub acceso12(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b12enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl12.WriteDisplay2(mostrar, 35, 2)
            b12enprocesoa = True
        Else
            If b12enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta12 = tecla
                    nn = KBIOMAXctl12.WriteDisplay2(mostrar, 35, 2)
                    b12enprocesoa2 = True
                    b12enprocesoa = False
                    tipo12 = "acceso"
                Else
                    Timer18.Enabled = True
                    b12enprocesoa = False
                    b12enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl12.WriteDisplay2(mostrar, 35, 2)
        b12enprocesoa = False
        b12enprocesoa2 = False
        Timer18.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 13, using KBIOMAXctl13, the b13 flags, puerta13, tipo13 and
    ''' Timer19.
    ''' </summary>
    Public Sub acceso13(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b13enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl13.WriteDisplay2(mostrar, 35, 2)
            b13enprocesoa = True
        Else
            If b13enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta13 = tecla
                    nn = KBIOMAXctl13.WriteDisplay2(mostrar, 35, 2)
                    b13enprocesoa2 = True
                    b13enprocesoa = False
                    tipo13 = "acceso"
                Else
                    Timer19.Enabled = True
                    b13enprocesoa = False
                    b13enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl13.WriteDisplay2(mostrar, 35, 2)
        b13enprocesoa = False
        b13enprocesoa2 = False
        Timer19.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 14, using KBIOMAXctl14, the b14 flags, puerta14, tipo14 and
    ''' Timer20.
    ''' </summary>
    Public Sub acceso14(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b14enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl14.WriteDisplay2(mostrar, 35, 2)
            b14enprocesoa = True
        Else
            If b14enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta14 = tecla
                    nn = KBIOMAXctl14.WriteDisplay2(mostrar, 35, 2)
                    b14enprocesoa2 = True
                    b14enprocesoa = False
                    tipo14 = "acceso"
                Else
                    Timer20.Enabled = True
                    b14enprocesoa = False
                    b14enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl14.WriteDisplay2(mostrar, 35, 2)
        b14enprocesoa = False
        b14enprocesoa2 = False
        Timer20.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 15, using KBIOMAXctl15, the b15 flags, puerta15, tipo15 and
    ''' Timer21.
    ''' </summary>
    Public Sub acceso15(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b15enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl15.WriteDisplay2(mostrar, 35, 2)
            b15enprocesoa = True
        Else
            If b15enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta15 = tecla
                    nn = KBIOMAXctl15.WriteDisplay2(mostrar, 35, 2)
                    b15enprocesoa2 = True
                    b15enprocesoa = False
                    tipo15 = "acceso"
                Else
                    Timer21.Enabled = True
                    b15enprocesoa = False
                    b15enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl15.WriteDisplay2(mostrar, 35, 2)
        b15enprocesoa = False
        b15enprocesoa2 = False
        Timer21.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 10, using KBIOMAXctl10, the b10 flags, puerta10, tipo10 and
    ''' Timer16.
    ''' </summary>
    Public Sub acceso10(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b10enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl10.WriteDisplay2(mostrar, 35, 2)
            b10enprocesoa = True
        Else
            If b10enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta10 = tecla
                    nn = KBIOMAXctl10.WriteDisplay2(mostrar, 35, 2)
                    b10enprocesoa2 = True
                    b10enprocesoa = False
                    tipo10 = "acceso"
                Else
                    Timer16.Enabled = True
                    b10enprocesoa = False
                    b10enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl10.WriteDisplay2(mostrar, 35, 2)
        b10enprocesoa = False
        b10enprocesoa2 = False
        Timer16.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same dialog for terminal 3, using KBIOMAXctl3, the b3 flags, puerta3, tipo3 and Timer4.
    ''' </summary>
    Public Sub acceso3(ByVal tecla As String, ByVal term As Integer)
        Dim nn As Byte
        Dim mostrar As String
        If b3enprocesoa = False Then
            mostrar = "Abrir Puerta Numero?          Salir"
            nn = KBIOMAXctl3.WriteDisplay2(mostrar, 35, 2)
            b3enprocesoa = True
        Else
            If b3enprocesoa2 = False Then
                If tecla <> "B" Then
                    On Error GoTo rr
                    mostrar = "Abrir Puerta N: " & tecla & "     " & "Ponga su huella"
                    puerta3 = tecla
                    nn = KBIOMAXctl3.WriteDisplay2(mostrar, 35, 2)
                    b3enprocesoa2 = True
                    b3enprocesoa = False
                    tipo3 = "acceso"
                Else
                    Timer4.Enabled = True
                    b3enprocesoa = False
                    b3enprocesoa2 = False
                End If
            End If
        End If
        On Error GoTo 0
        Exit Sub
rr:
        mostrar = "Puerta           No Reconocida"
        nn = KBIOMAXctl3.WriteDisplay2(mostrar, 35, 2)
        b3enprocesoa = False
        b3enprocesoa2 = False
        Timer4.Enabled = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Fills the terminal list and loads the parameters before opening the parametros form modally.
    ''' The caller waits here until that dialog closes.
    ''' </summary>
    Public Sub mostrar_parametros()

        llenarterminales()
        carparam()
        parametros.ShowDialog()

    End Sub

    Private Sub KBIOMAXctl2_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl2.AnsInputUART
        ' Green marks a read in progress. Because the catch below handles every exception, the
        ' panel always returns to White.
        act_T2.BackColor = System.Drawing.Color.Green
        ' The event counter is converted from the label text outside any Try. Text that is not a
        ' whole number raises an exception from this handler before any read is processed, and the
        ' panel stays green.
        Dim nn As Integer = N_e_T2.Text
        Try
            ' The count is kept in nn and written back at the end, so it is updated even when
            ' processing below fails.
            nn = nn + 1
        Catch ex As Exception
            N_e_T2.Text = 1
        End Try

        Try
            ' When rfact_2 shows "1", terminal 2 is treated as an RFID reader. Any other value
            ' sends the data down the fingerprint or track path.
            If rfact_2.Text = "1" Then
                Dim nr As Byte
                ' The relay number is the selected index of n_r_rfid_2, which is -1 when nothing
                ' is selected. The second argument is ten times the s_r_rfid_2 value: "3" gives
                ' 30, and non-numeric text gives 0 through Val.
                nr = KBIOMAXctl2.ActivateRelay(Val(tipo_term.n_r_rfid_2.SelectedIndex), Val(tipo_term.s_r_rfid_2.Text) * 10)
                ' The relay is switched before the tag is recorded, so a failure while recording
                ' still leaves the relay activated.
                If My.Settings.Modo_Archivo_RFID = "1" Then
                    ' Builds one record from the z_rfid_2 text, the first 21 characters of Data
                    ' (all of Data if it is shorter), the IE_rfid_2 text and the terminal number
                    ' "2".
                    Escribir_Archivo_tag(Me.z_rfid_2.Text & Mid(Data, 1, 21) & IE_rfid_2.Text & "2")
                Else
                    ' When file mode is off, the same pieces go to gestion_lectura_tag as separate
                    ' arguments instead of one joined string.
                    gestion_lectura_tag(Me.z_rfid_2.Text, Data, IE_rfid_2.Text, "2")
                End If
            Else

                ' The lector_uart_gen setting chooses between handing the raw data to the track
                ' handler and treating it as a fingerprint answer. TrataFP2 is the same routine
                ' the AnsInputFP event uses.
                If My.Settings.lector_uart_gen = "1" Then
                    KBIOMAXctl2_OnTrack(Data)
                Else
                    TrataFP2(Ins, Data)
                End If
            End If


        Catch ex As Exception
            ' Any failure in relay, tag or fingerprint handling is logged as a notification that
            ' includes the full exception text, and the event ends normally.
            insertar_notificacion("Terminal 2 AnsInputUART: " & ex.ToString(), "0")
        End Try
        act_T2.BackColor = System.Drawing.Color.White
        ' Writes back the counter computed at the start, whatever happened during processing.
        N_e_T2.Text = nn
    End Sub

    Private Sub KBIOMAXctl2_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl2.AnsInputFP
        ' Fingerprint answers from terminal 2 go straight to the same routine the UART path uses
        ' when lector_uart_gen is not "1".
        TrataFP2(Ins, Data)

    End Sub

    Private Sub KBIOMAXctl2_IdentificationRequest(ByVal FPID As String) Handles KBIOMAXctl2.IdentificationRequest

    End Sub

End Class
