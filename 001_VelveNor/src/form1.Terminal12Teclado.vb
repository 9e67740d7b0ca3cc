' Handles key presses from the terminal 12 keypad as a menu state machine. The current screen is
' the string in num_menu_term_12, a comma path such as "0,1,2" that grows by one segment per
' submenu level. Each press first clears the timeout counters and stops Timer18. It then either
' takes a shortcut when tt12 reads "1" or dispatches on the current state, writing two text lines
' to the keypad display and choosing the next state. In most screens A confirms, B goes back or
' exits, C and D move the highlight up and down, and F clears typed text. Identification is handed
' to iniciar_identificacion_term12, obtener_Datos_usuario_por_password12 or UserIdentify_DNI12,
' and a correct password leads to CodeSearch12 followed by ShowWelcome12.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Diagnostics.EventLog
Imports System.Drawing.Imaging
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Web.Mail
Imports System.Net.Mail
Imports NITGEN.SDK.NBioBSP
Imports System.DirectoryServices
Imports VelveNor.Win32

Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Key is compared with single characters such as "A" or "1". Nothing local survives between
    ''' presses: the state, the typed buffers id_usu_deID12, pass_usu_depass12 and cod_acc_term_12,
    ''' and the choices puerta12 and inci_term12 all live in form fields.
    ''' </summary>
    Private Sub KBIOMAXctl12_OnKey(ByVal Key As String) Handles KBIOMAXctl12.OnKey
        Dim resultado As Byte
        Dim Cadena12 As String
        Dim Linea1 As String
        Dim Linea2 As String
        Dim lencad As Integer
        Dim i12 As Integer
        Dim lencad2 As Integer
        Dim i2 As Integer
        Dim lencad3 As Integer
        Dim i3 As Integer
        ' Every branch in this handler that drops back to the idle state "0" turns Timer18 on
        ' again. Keys that keep the user inside a menu leave it off.
        timeout_t12 = 0
        Timer18.Enabled = False
        w12 = 0
        ' With tt12 showing "1", the keypad runs in shortcut mode and skips the numbered menus.
        ' The four excluded states are the text-entry screens (DNI, user ID, access password and
        ' the "0,4" password prompt), so typed characters there still reach the entry logic below
        ' instead of restarting identification.
        If tt12.Text = "1" And num_menu_term_12 <> "0,4" And num_menu_term_12 <> "0,1,2,1" And num_menu_term_12 <> "0,1,2,2" And num_menu_term_12 <> "DNI_1" Then
            Select Key
                ' D opens DNI entry only when the permitir_dni setting is "1". This branch has no
                ' Return, so the same D then reaches the new "DNI_1" state below, where D is
                ' ignored.
                Case "D"
                    If My.Settings.permitir_dni = "1" Then
                        Cadena12 = "Introduzca su DNI"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = ""
                        puerta12 = 12
                        DNI_usu_deID12 = ""
                        cod_acc_term_12 = ""
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "DNI_1"
                    Else
                        ' Both literals are exactly 20 characters long, filling each display line.
                        Cadena12 = "    SISTEMA DNI     "
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "    NO PERMITIDO    "
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                        cod_acc_term_12 = ""
                        Return
                    End If
                Case "C"
                    ' C in shortcut mode opens ID entry directly in "0,1,2,1". Pressing B there
                    ' then shows the method screen for door 12, since puerta12 was just set to 12.
                    Cadena12 = "Introduzca su ID:"
                    Linea1 = StringLen20(Cadena12)
                    Linea2 = ""
                    ' Shortcut paths never ask for a door. puerta12 is fixed to 12, the same value
                    ' handed to iniciar_identificacion_term12.
                    puerta12 = 12
                    id_usu_deID12 = ""
                    resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_12 = "0,1,2,1"
                    Return
                ' Any other key, digits included, goes straight to identification with the state
                ' set to "0,1,2". That is the same state the menu path reaches after a door is
                ' chosen.
                Case Else
                    num_menu_term_12 = "0,1,2"
                    puerta12 = 12
                    iniciar_identificacion_term12(12)
                    Return
            End Select
        End If
        Select num_menu_term_12
            ' DNI entry: C, D, E and F are ignored, A submits and B cancels. Every other key is
            ' appended to cod_acc_term_12 and echoed unmasked on the second line.
            Case "DNI_1"
                Select Key
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                        cod_acc_term_12 = ""
                    Case "A"
                        ' Confirming an empty DNI behaves like cancel, so UserIdentify_DNI12 never
                        ' receives an empty string from this handler.
                        If cod_acc_term_12 = "" Then
                            Timer18.Enabled = True
                            num_menu_term_12 = "0"
                            cod_acc_term_12 = ""
                            Return
                        End If
                        ' The state is set to "0,1,2" before UserIdentify_DNI12 runs, so that call
                        ' starts from the same state as a door-based identification.
                        num_menu_term_12 = "0,1,2"
                        UserIdentify_DNI12(cod_acc_term_12)
                    Case "F"
                    Case "E"
                    Case "D"
                    Case "C"
                    Case Else
                        cod_acc_term_12 = cod_acc_term_12 & Key
                        Cadena12 = "Introduzca su DNI"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = cod_acc_term_12
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Idle state: the ID and password buffers are wiped on every key here, so a new login
            ' never inherits text from an earlier attempt. A jumps to fingerprint clocking, C
            ' jumps to the door prompt, B stays idle, and any other key opens the main menu with
            ' its first item highlighted.
            Case "0"
                id_usu_deID12 = ""
                pass_usu_depass12 = ""
                Select Key
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                    Case "A"
                        ' The state becomes "0,2,1" before identification starts, which matches
                        ' the state reached by choosing 4.1 in the clocking menu.
                        num_menu_term_12 = "0,2,1"
                        iniciar_identificacion_term12(12)
                    Case "C"
                        Cadena12 = "3.1.- Puerta Numero?"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = ""
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,1,1"
                    Case Else
                        Cadena12 = ">1.- Incidencia"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,0"
                End Select
            ' Main menu, where ">" marks the highlighted item. Each item has its own state: "0,0"
            ' incident, "0,0b" timed incident, "0,1" access, "0,2" clocking, "0,3" exit. C on the
            ' top item simply redraws the same screen.
            Case "0,0"
                'inc
                Select Case Key
                    Case "C"
                        Cadena12 = ">1.- Incidencia"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,0"
                    Case "D"
                        Cadena12 = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "3.- Acceso"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,0b"
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                    Case "A"
                        Cadena12 = "1.1.- N. Incidencia?"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = ""
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,0,1"
                End Select
            ' Incident number prompt: A, C and F are ignored. Any other single key press is taken
            ' as the whole number, stored in inci_term12, and the screen moves on; for example,
            ' pressing 3 shows "Incidencia N. 3".
            Case "0,0,1"
                Select Key
                    'inc
                    Case "B"
                        Cadena12 = ">1.- Incidencia"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,0"
                    Case "A"
                    Case "C"
                    Case "F"
                    Case Else
                        Cadena12 = "Incidencia N. " & Key
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(Cadena12)
                        inci_term12 = Key
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,0,2"
                End Select
            ' Waiting for fingerprint or card: A starts identification and leaves the state
            ' unchanged, and B cancels to idle.
            Case "0,0,2"
                Select Case Key
                    Case "A"
                        iniciar_identificacion_term12(12)
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                End Select
            ' No branch in this handler enters "0,0,2,1". When it is current, A records a clocking
            ' entry for id_usu_term12 converted with VB.Int (the text "42" gives 42), and the
            ' welcome follows only when seg_fich12 is "1".
            Case "0,0,2,1"
                Select Case Key
                    Case "A"
                        anotar_fichaje12(VB.Int(id_usu_term12))
                        If seg_fich12 = "1" Then
                            num_menu_term_12 = "0,2,2,2,si"
                            CodeSearch12(id_usu_term12, nom_usu_term12)
                            ShowWelcome12(nom_usu_term12)
                            ' seg_fich12 is put back to "0", so a later confirmation shows the
                            ' welcome only if it is raised to "1" again.
                            seg_fich12 = "0"
                        Else
                        End If
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                End Select
            ' Timed incident highlighted. It mirrors "0,0": C moves up to the incident item, D
            ' moves down to access, and A opens the timed incident number prompt.
            Case "0,0b"
                Select Key
                    Case "C"
                        Cadena12 = ">1.- Incidencia"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,0"
                    Case "D"
                        Cadena12 = ">3.- Acceso"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "4.- Fichaje"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,1"
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                    Case "A"
                        Cadena12 = "2.1.- N. Incidencia T?"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = ""
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,0b,1"
                End Select
            ' Same single-key number entry as "0,0,1", but for timed incidents. The choice is
            ' again kept in inci_term12, so within this handler only the state path ("0,0b"
            ' instead of "0,0") tells the two kinds apart.
            Case "0,0b,1"
                'inc t
                Select Case Key
                    Case "B"
                        Cadena12 = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "3.- Acceso"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,0b"
                    ' The other letter keys are ignored; a digit is the timed incident number.
                    Case "A", "C", "D", "E", "F"
                    Case Else
                        Cadena12 = "Incidencia T. N. " & Key
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(Cadena12)
                        inci_term12 = Key
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,0b,2"
                End Select
            ' Behaves like "0,0,2" for a timed incident.
            Case "0,0b,2"
                'paso inc t huella tarjeta
                Select Case Key
                    Case "A"
                        iniciar_identificacion_term12(12)
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                End Select
            ' Also never entered from this handler. A records a clocking entry but, unlike
            ' "0,0,2,1", shows no welcome here.
            Case "0,0b,2,1"
                'paso inc t pass ID
                Select Case Key
                    Case "A"
                        anotar_fichaje12(VB.Int(id_usu_term12))
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                End Select
            ' Access item: A asks for a door number, and C and D move to the neighbouring items.
            Case "0,1"
                Select Case Key
                    'acces
                    Case "C"
                        Cadena12 = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "3.- Acceso"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,0b"
                    Case "D"
                        Cadena12 = ">4.- Fichaje"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "5.- Salir"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,2"
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                    Case "A"
                        Cadena12 = "3.1.- Puerta Numero?"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = ""
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,1,1"
                End Select
            ' Door prompt: letters A, C, D, E and F are ignored, and any other key is read as a
            ' one-digit door number. For example, 5 sets puerta12 to 5 and shows "Puerta N.5
            ' Escoja:"; under Option Strict Off the key text is converted implicitly for VB.Int.
            Case "0,1,1"
                'acces
                Select Case Key
                    Case "B"
                        Cadena12 = ">3.- Acceso"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "4.- Fichaje"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,1"
                    Case "A"
                    Case "C"
                    Case "F"
                    Case "D"
                    Case "E"
                    Case Else
                        puerta12 = VB.Int(Key)
                        Cadena12 = "Puerta N." & Key & " Escoja:"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,1,2"
                End Select
            ' Method choice: 1 or A starts fingerprint identification, and 2 opens ID and password
            ' entry. 3 only shows the card prompt and keeps the state, and B returns to the door
            ' prompt.
            Case "0,1,2"
                'acces
                Select Case Key
                    Case "B"
                        Cadena12 = "3.1.- Numero de Puerta?"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = ""
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,1,1"
                    Case "1"
                        iniciar_identificacion_term12(12)
                    Case "3"
                        Cadena12 = "Pase su tarjeta:"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = ""
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                    Case "2"
                        Cadena12 = "Introduzca su ID:"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = ""
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,1,2,1"
                    Case "A"
                        iniciar_identificacion_term12(12)
                End Select
            ' ID entry: keys other than A, B and F are appended to id_usu_deID12 and shown
            ' unmasked, so the letters C, D and E also end up in the typed ID.
            Case "0,1,2,1"
                Select Case Key
                    Case "B"
                        Cadena12 = "Puerta N." & puerta12 & " Escoja:"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,1,2"
                    Case "A"
                        obtener_Datos_usuario_por_password12(id_usu_deID12)
                        ' The state is checked after the lookup. If it has become "0", the
                        ' password prompt is skipped and nothing more happens for this key.
                        If num_menu_term_12 <> "0" Then
                            num_menu_term_12 = "0,1,2,2"
                            pass_usu_depass12 = ""
                            Cadena12 = "Introduzca Password:"
                            Linea1 = StringLen20(Cadena12)
                            Linea2 = pass_usu_depass12
                            resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        Else
                        End If
                    Case "F"
                        id_usu_deID12 = ""
                        Cadena12 = "Introduzca su ID:"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = id_usu_deID12
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                    Case Else
                        id_usu_deID12 = id_usu_deID12 & Key
                        Cadena12 = "Introduzca su ID:"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = id_usu_deID12
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Password entry for access: A compares the typed text with pass_usu_term12 as plain
            ' strings. B returns to an empty ID prompt, and F clears only the typed password.
            Case "0,1,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID12 = ""
                        Cadena12 = "Introduzca su ID:"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = id_usu_deID12
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,1,2,1"
                    Case "A"
                        ' On a match, the state moves to the "...,si" outcome and the welcome is
                        ' shown. On a mismatch, "Password Incorrecto" is shown and the user goes
                        ' back to idle, so they must start again from the menu or shortcut.
                        If pass_usu_depass12 = pass_usu_term12 Then
                            num_menu_term_12 = "0,1,2,2,si"
                            CodeSearch12(id_usu_term12, nom_usu_term12)
                            ShowWelcome12(nom_usu_term12)
                        Else
                            Cadena12 = "Password Incorrecto"
                            Linea1 = StringLen20(Cadena12)
                            Cadena12 = ""
                            Linea2 = StringLen20(Cadena12)
                            resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_12 = "0"
                            Timer18.Enabled = True
                        End If
                    Case "F"
                        pass_usu_depass12 = ""
                        Cadena12 = "Introduzca Password:"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = pass_usu_depass12
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                    Case Else
                        pass_usu_depass12 = pass_usu_depass12 & Key
                        Cadena12 = "Introduzca Password:"
                        Linea1 = StringLen20(Cadena12)
                        ' The display shows one asterisk per typed character, so "1234" appears as
                        ' "****" and the password never reaches the second line.
                        lencad = Len(pass_usu_depass12)
                        Linea2 = ""
                        For i12 = 1 To lencad
                            Linea2 = Linea2 & "*"
                        Next
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Clocking item: A opens the fingerprint/password submenu, and D moves to the exit
            ' item "0,3".
            Case "0,2"
                Select Case Key
                    'fichaje
                    Case "C"
                        Cadena12 = ">3.- Acceso"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "4.- Fichaje"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,1"
                    Case "D"
                        ' This screen highlights its item on the second line, unlike the other
                        ' menu screens, which keep the highlighted item on the first line.
                        Cadena12 = "4.- Fichaje"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = ">5.- Salir"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,3"
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                    Case "A"
                        Cadena12 = ">4.1.- Por Huella"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "4.2.- Por Password"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,2,1"
                End Select
            ' Fingerprint clocking: A starts identification with the state left at "0,2,1".
            Case "0,2,1"
                'fich
                Select Case Key
                    Case "D"
                        Cadena12 = "4.1.- Por Huella"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = ">4.2.- Por Password"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,2,2"
                    Case "B"
                        Cadena12 = ">4.- Fichaje"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "5.- Salir"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,2"
                    Case "A"
                        iniciar_identificacion_term12(12)
                End Select
            ' Password clocking highlighted: A opens ID entry in "0,2,2,1". Together with
            ' "0,2,2,2", that repeats the access ID and password flow under its own state path.
            Case "0,2,2"
                'fich pass
                Select Case Key
                    Case "C"
                        Cadena12 = ">4.1.- Por Huella"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "4.2.- Por Password"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,2,1"
                    Case "B"
                        Cadena12 = ">4.- Fichaje"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "5.- Salir"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,2"
                    Case "A"
                        Cadena12 = "Introduzca su ID:"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = ""
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,2,2,1"
                End Select
            Case "0,2,2,1"
                Select Case Key
                    Case "B"
                        Cadena12 = "4.1.- Por Huella"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = ">4.2.- Por Password"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,2,2"
                    Case "A"
                        obtener_Datos_usuario_por_password12(id_usu_deID12)
                        ' Same post-lookup check as at the access ID step; a state of "0" means no
                        ' password prompt.
                        If num_menu_term_12 <> "0" Then
                            num_menu_term_12 = "0,2,2,2"
                            pass_usu_depass12 = ""
                            Cadena12 = "Introduzca Password:"
                            Linea1 = StringLen20(Cadena12)
                            Linea2 = pass_usu_depass12
                            resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        Else
                        End If
                    Case "F"
                        id_usu_deID12 = ""
                        Cadena12 = "Introduzca su ID:"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = id_usu_deID12
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                    Case Else
                        id_usu_deID12 = id_usu_deID12 & Key
                        Cadena12 = "Introduzca su ID:"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = id_usu_deID12
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                End Select
            Case "0,2,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID12 = ""
                        Cadena12 = "Introduzca su ID:"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = id_usu_deID12
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,2,2,1"
                    Case "A"
                        ' The only difference from the access password check is the outcome state,
                        ' "0,2,2,2,si" instead of "0,1,2,2,si".
                        If pass_usu_depass12 = pass_usu_term12 Then
                            num_menu_term_12 = "0,2,2,2,si"
                            CodeSearch12(id_usu_term12, nom_usu_term12)
                            ShowWelcome12(nom_usu_term12)
                        Else
                            Cadena12 = "Password Incorrecto"
                            Linea1 = StringLen20(Cadena12)
                            Cadena12 = ""
                            Linea2 = StringLen20(Cadena12)
                            resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_12 = "0"
                            Timer18.Enabled = True
                        End If
                    Case "F"
                        pass_usu_depass12 = ""
                        Cadena12 = "Introduzca Password:"
                        Linea1 = StringLen20(Cadena12)
                        Linea2 = pass_usu_depass12
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                    Case Else
                        pass_usu_depass12 = pass_usu_depass12 & Key
                        Cadena12 = "Introduzca Password:"
                        Linea1 = StringLen20(Cadena12)
                        ' Masked exactly like the access password: one asterisk per typed
                        ' character.
                        lencad2 = Len(pass_usu_depass12)
                        Linea2 = ""
                        For i2 = 1 To lencad2
                            Linea2 = Linea2 & "*"
                        Next
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Exit item: A and B both return to idle with Timer18 on.
            Case "0,3"
                Select Case Key
                    'salir
                    Case "C"
                        Cadena12 = ">4.- Fichaje"
                        Linea1 = StringLen20(Cadena12)
                        Cadena12 = "5.- Salir"
                        Linea2 = StringLen20(Cadena12)
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_12 = "0,2"
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                    Case "A"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                End Select
            ' No branch in this handler sets "0,4". On A, this prompt records the result only in
            ' the state: "0,1,2,si" on a match or "0,1,2,no" on a mismatch. The typed password is
            ' cleared in both cases.
            Case "0,4"
                Select Case Key
                    Case "B"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                        pass_usu_depass12 = ""
                    Case "A"
                        If pass_usu_depass12 = pass_usu_term12 Then
                            num_menu_term_12 = "0,1,2,si"
                            pass_usu_depass12 = ""
                        Else
                            Cadena12 = "Password Incorrecto"
                            Linea1 = StringLen20(Cadena12)
                            Cadena12 = ""
                            Linea2 = StringLen20(Cadena12)
                            resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_12 = "0,1,2,no"
                            pass_usu_depass12 = ""
                            ' tTOutFinMis is set to 12 only on the mismatch path, together with
                            ' restarting Timer18.
                            tTOutFinMis = 12
                            Timer18.Enabled = True
                        End If

                    ' Here F cancels the whole prompt like B does, instead of only clearing the
                    ' typed text as in the other password screens.
                    Case "F"
                        Timer18.Enabled = True
                        num_menu_term_12 = "0"
                        pass_usu_depass12 = ""
                    ' Typed characters are masked with one asterisk each, as in the other password
                    ' screens.
                    Case Else
                        pass_usu_depass12 = pass_usu_depass12 & Key
                        Cadena12 = "Introduzca Password:"
                        Linea1 = StringLen20(Cadena12)
                        lencad3 = Len(pass_usu_depass12)
                        Linea2 = ""
                        For i3 = 1 To lencad3
                            Linea2 = Linea2 & "*"
                        Next
                        resultado = KBIOMAXctl12.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Any state not listed, including the "...,si" and "...,no" outcome states, ignores
            ' key presses in this Select.
            Case Else
        End Select

    End Sub

End Class
