' Handles each key pressed on terminal 10's keypad as a step in a menu state machine whose current
' position is the string num_menu_term_10, for example "0", "0,0b,1" or "DNI_1". Each key either
' moves to another state and writes a new two-line prompt through KBIOMAXctl10.WriteDisplay,
' builds up typed text, or hands off to identification, user lookup and clock-in routines. Typed
' text is kept between key presses in id_usu_deID10, pass_usu_depass10 and cod_acc_term_10. The
' chosen incident key and door are kept in inci_term10 and puerta10. Branches that leave a flow
' set the state back to "0" and turn Timer16 on again.
Option Explicit On
Imports System.Management
Imports KNetLib
Imports Interop
Imports System
Imports System.Windows.Forms
Imports NITGEN.SDK.NBioBSP
Imports MySql.Data.MySqlClient
Imports System.DirectoryServices
Imports KimLib01
Imports System.Management.ManagementObjectSearcher
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two dispatch stages run in order: a quick-entry filter used when tt10.Text is "1", then the
    ''' Select on num_menu_term_10. The filter can change the state and still let the same key reach
    ''' the second stage.
    ''' </summary>
    Private Sub KBIOMAXctl10_OnKey(ByVal Key As String) Handles KBIOMAXctl10.OnKey
        ' Every key, even one that is ignored later, resets timeout_t10 and w10 and turns Timer16
        ' off. Timer16 is turned on again only by the branches below that end a flow or show a
        ' rejection.
        timeout_t10 = 0
        Timer16.Enabled = False
        w10 = 0
        'Inupt handler for Prochip KBIOMAXctl control
        Dim resultado As Byte
        ' Each prompt goes out as one string, Linea1 for the heading and Linea2 for the typed entry or the
        ' second menu item.
        Dim Linea1, Linea2 As String

        ' These locals start empty on every call, so the asterisk masks built in s2 and
        ' mala_huella are rebuilt from scratch each time. They never carry over from the previous
        ' key.
        Dim s1, s2 As String
        Dim i_aa As Integer
        Dim contador As Integer
        Dim aa As Integer

        ' mala_huella is used only as the asterisk mask in state "0,2,2,2".
        Dim mala_huella As String

        ' Quick-entry mode applies only when tt10.Text is "1". The four excluded states take free
        ' keypad input, so their keys must reach the state Select unchanged. Without these
        ' exclusions every digit of an ID, password or DNI would restart identification.
        If tt10.Text = "1" And num_menu_term_10 <> "0,4" And num_menu_term_10 <> "0,1,2,1" And num_menu_term_10 <> "0,1,2,2" And num_menu_term_10 <> "DNI_1" Then
            ' After D the state changes and execution falls through to the state Select below
            ' with the same Key. In "DNI_1" a D is ignored there. After C the handler exits.
            Select Case Key
                Case "D"
                    ' DNI entry is offered only when the setting is exactly the text "1". Any
                    ' other value shows the refusal and returns to state "0".
                    If My.Settings.permitir_dni = "1" Then
                        s1 = "Introduzca su DNI"
                        Linea1 = StringLen20(s1)
                        Linea2 = ""
                        ' In quick mode the door is always the terminal's own number 10. A single
                        ' key in state "0,1,1" can only give 0 to 9.
                        puerta10 = 10
                        ' Both DNI buffers are cleared so that a half-typed number from an earlier
                        ' attempt is not prefixed to the new one.
                        DNI_usu_deID10 = ""
                        cod_acc_term_10 = ""
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "DNI_1"
                    Else
                        s1 = "    SISTEMA DNI     "
                        Linea1 = StringLen20(s1)
                        s1 = "    NO PERMITIDO    "
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                        cod_acc_term_10 = ""
                        ' Exiting here keeps the D from also being handled by the state "0"
                        ' branch, which would redraw the incident menu over the refusal.
                        Exit Sub
                    End If
                ' C jumps straight to ID entry and skips the door and method menus. The exit
                ' matters because "0,1,2,1" appends every unlisted key, so C would become the
                ' first character of the ID.
                Case "C"
                    s1 = "Introduzca su ID:"
                    Linea1 = StringLen20(s1)
                    Linea2 = ""
                    puerta10 = 10
                    id_usu_deID10 = ""
                    resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_10 = "0,1,2,1"
                    Exit Sub
                ' The state is set to "0,1,2" before identification starts, so the next keys are
                ' read as the door-method menu. The exit keeps a key such as "1" from also
                ' matching that menu and starting identification a second time.
                Case Else
                    num_menu_term_10 = "0,1,2"
                    puerta10 = 10
                    iniciar_identificacion_term10(10)
                    Exit Sub
            End Select
        End If

        ' Menu states are named by the path of choices, and the suffix "b" marks the second item
        ' of a list. Result states such as "0,1,2,2,si", "0,2,2,2,si", "0,1,2,si" and "0,1,2,no"
        ' have no case here, so keys are ignored while one of them holds.
        Select Case num_menu_term_10
            ' DNI entry: B cancels and A submits. F, E, D and C are swallowed, and every other key
            ' is appended to cod_acc_term_10.
            Case "DNI_1"
                Select Case Key
                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                        cod_acc_term_10 = ""
                    Case "A"
                        ' Submitting with nothing typed looks nothing up and returns to the idle
                        ' state.
                        If cod_acc_term_10 = "" Then
                            Timer16.Enabled = True
                            num_menu_term_10 = "0"
                            cod_acc_term_10 = ""
                            Exit Sub
                        End If

                        ' The state is set before UserIdentify_DNI10 runs, so whatever state that
                        ' routine leaves behind is the one that stays in force.
                        num_menu_term_10 = "0,1,2"
                        UserIdentify_DNI10(cod_acc_term_10)
                    Case "F"
                    Case "E"
                    Case "D"
                    Case "C"
                    Case Else
                        ' There is no length limit. The typed text is shown raw on the second line
                        ' without passing through StringLen20, for example "12345678" after eight
                        ' digits.
                        cod_acc_term_10 = cod_acc_term_10 & Key


                        s1 = "Introduzca su DNI"
                        Linea1 = StringLen20(s1)
                        Linea2 = cod_acc_term_10

                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)

                End Select


            ' In the idle state any key first clears the ID and password buffers, so every new
            ' flow starts empty.
            Case "0"
                id_usu_deID10 = ""
                pass_usu_depass10 = ""
                Select Case Key
                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                    ' A is a shortcut into clock-in by fingerprint. It skips the incident and door
                    ' menus.
                    Case "A"
                        num_menu_term_10 = "0,2,1"
                        iniciar_identificacion_term10(10)
                    Case "C"
                        s1 = "3.1.- Puerta Numero?"
                        Linea1 = StringLen20(s1)
                        s1 = ""
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,1,1"
                    ' Any other key, digits included, opens the main list with item 1 selected.
                    Case Else
                        s1 = ">1.- Incidencia"
                        Linea1 = StringLen20(s1)
                        s1 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,0"
                End Select
            ' The menu shows two lines, with ">" on the selected item. C moves up, D moves down, A
            ' chooses and B leaves. At the first item C just redraws the same screen.
            Case "0,0"
                Select Case Key
                    Case "C"
                        s1 = ">1.- Incidencia"
                        Linea1 = StringLen20(s1)
                        s1 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,0"
                    Case "D"
                        s1 = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(s1)
                        s1 = "3.- Acceso"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,0b"
                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                    Case "A"
                        s1 = "1.1.- N. Incidencia?"
                        Linea1 = StringLen20(s1)
                        s1 = ""
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,0,1"
                End Select
            ' Any key other than A, B, C and F, digit or not, is taken as the incident code. For
            ' example, pressing 3 shows "Incidencia N. 3".
            Case "0,0,1"
                Select Case Key
                    Case "B"
                        s1 = ">1.- Incidencia"
                        Linea1 = StringLen20(s1)
                        s1 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,0"
                    Case "A"
                    Case "C"
                    Case "F"
                    Case Else

                        s1 = "Incidencia N. " & Key
                        Linea1 = StringLen20(s1)
                        s1 = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(s1)

                        ' Only the one key character is kept. A second key in this flow does not
                        ' extend the code, because the state has already moved on.
                        inci_term10 = Key

                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,0,2"

                End Select
            ' A starts identification but leaves the state as "0,0,2". What follows depends on
            ' that call, not on this handler.
            Case "0,0,2"
                Select Case Key
                    Case "A"
                        iniciar_identificacion_term10(10)
                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                End Select
            Case "0,0,2,1"
                Select Case Key
                    Case "A"
                        ' Int converts the stored ID text to a whole number before recording, so
                        ' id_usu_term10 must hold numeric text.
                        anotar_fichaje10(Int(id_usu_term10))
                        ' The flag is read right after the record call and reset to "0" here, so a
                        ' single success triggers the name lookup and the welcome only once.
                        If seg_fich10 = "1" Then
                            num_menu_term_10 = "0,2,2,2,si"
                            ' CodeSearch10 runs first with the same ID and name variables that
                            ' ShowWelcome10 then reads for the greeting.
                            CodeSearch10(id_usu_term10, nom_usu_term10)
                            ShowWelcome10(nom_usu_term10)
                            seg_fich10 = "0"
                        Else
                        End If

                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                End Select
            ' Item 2 is selected here. C moves up to "0,0", D moves down to "0,1" and A asks for a
            ' timed incident code.
            Case "0,0b"
                Select Case Key
                    Case "C"
                        s1 = ">1.- Incidencia"
                        Linea1 = StringLen20(s1)
                        s1 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,0"
                    Case "D"
                        s1 = ">3.- Acceso"
                        Linea1 = StringLen20(s1)
                        s1 = "4.- Fichaje"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,1"
                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                    Case "A"
                        s1 = "2.1.- N. Incidencia T?"
                        Linea1 = StringLen20(s1)
                        s1 = ""
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,0b,1"
                End Select
            ' Unlike plain incidents, D and E are also rejected here, so the code must come from
            ' the remaining keys.
            Case "0,0b,1"
                Select Case Key
                    Case "B"
                        s1 = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(s1)
                        s1 = "3.- Acceso"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,0b"
                    Case "A", "C", "D", "E", "F"
                    Case Else

                        ' As for plain incidents, the code is the single key pressed.
                        s1 = "Incidencia T. N. " & Key
                        Linea1 = StringLen20(s1)
                        s1 = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(s1)

                        ' Plain and timed incidents share inci_term10. Only the state, "0,0,2"
                        ' versus "0,0b,2", tells them apart.
                        inci_term10 = Key

                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,0b,2"
                End Select
            Case "0,0b,2"
                Select Case Key
                    Case "A"
                        iniciar_identificacion_term10(10)
                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                End Select
            ' Here A records the clock-in but does not check seg_fich10 or change the state,
            ' unlike "0,0,2,1".
            Case "0,0b,2,1"
                Select Case Key
                    Case "A"
                        anotar_fichaje10(Int(id_usu_term10))
                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                End Select
            ' Item 3 (access) is selected. A asks for a door number and D moves on to clock-in.
            Case "0,1"
                Select Case Key

                    Case "C"
                        s1 = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(s1)
                        s1 = "3.- Acceso"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,0b"
                    Case "D"
                        s1 = ">4.- Fichaje"
                        Linea1 = StringLen20(s1)
                        s1 = "5.- Salir"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,2"
                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                    Case "A"
                        s1 = "3.1.- Puerta Numero?"
                        Linea1 = StringLen20(s1)
                        s1 = ""
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,1,1"
                End Select
            Case "0,1,1"
                Select Case Key
                    Case "B"
                        s1 = ">3.- Acceso"
                        Linea1 = StringLen20(s1)
                        s1 = "4.- Fichaje"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,1"
                    Case "A"
                    Case "C"
                    Case "F"
                    Case Else
                        ' The door number is the single key pressed. A, C, F and other non-digit
                        ' keys are ignored and B returns to the menu.
                        If Not IsNumeric(Key) Then Exit Sub
                        ' For example, Key "7" gives puerta10 = 7 and the prompt "Puerta N.7
                        ' Escoja:".
                        puerta10 = Int(Key)
                        s1 = "Puerta N." & Key & " Escoja:"
                        Linea1 = StringLen20(s1)
                        s1 = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,1,2"
                End Select
            ' Door-method menu: 1 and A start fingerprint identification, 2 opens ID entry, and 3
            ' only shows the card prompt. B goes back to the door number.
            Case "0,1,2"
                Select Case Key
                    Case "B"
                        s1 = "3.1.- Numero de Puerta?"
                        Linea1 = StringLen20(s1)
                        s1 = ""
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,1,1"
                    Case "1"
                        iniciar_identificacion_term10(10)
                    ' The state stays "0,1,2" after the card prompt, so the keypad keeps using
                    ' this menu while the card is awaited.
                    Case "3"
                        s1 = "Pase su tarjeta:"
                        Linea1 = StringLen20(s1)
                        Linea2 = ""
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                    Case "2"
                        s1 = "Introduzca su ID:"
                        Linea1 = StringLen20(s1)
                        Linea2 = ""
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)


                        num_menu_term_10 = "0,1,2,1"
                    Case "A"
                        iniciar_identificacion_term10(10)
                End Select
            ' ID entry for door access. Every key except A, B and F is appended to the ID, letters
            ' included. F clears the ID and B returns to the method menu.
            Case "0,1,2,1"
                Select Case Key
                    Case "B"
                        s1 = "Puerta N." & puerta10 & " Escoja:"
                        Linea1 = StringLen20(s1)
                        s1 = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)


                        num_menu_term_10 = "0,1,2"
                    Case "A"

                        ' The state is read again after the lookup. If it is now "0", nothing more
                        ' is shown. Otherwise password entry begins.
                        obtener_Datos_usuario_por_password10(id_usu_deID10)

                        If num_menu_term_10 <> "0" Then
                            num_menu_term_10 = "0,1,2,2"

                            ' The password buffer is cleared before its prompt, so keys typed in
                            ' an earlier attempt cannot prefix the new password.
                            pass_usu_depass10 = ""

                            s1 = "Introduzca Password:"
                            Linea1 = StringLen20(s1)
                            Linea2 = pass_usu_depass10
                            resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        Else
                        End If

                    Case "F"
                        id_usu_deID10 = ""
                        s1 = "Introduzca su ID:"
                        Linea1 = StringLen20(s1)
                        Linea2 = id_usu_deID10
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                    Case Else
                        id_usu_deID10 = id_usu_deID10 & Key
                        s1 = "Introduzca su ID:"
                        Linea1 = StringLen20(s1)
                        Linea2 = id_usu_deID10
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                End Select
            Case "0,1,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID10 = ""
                        s1 = "Introduzca su ID:"
                        Linea1 = StringLen20(s1)
                        Linea2 = id_usu_deID10
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,1,2,1"
                    Case "A"
                        ' The typed password must match pass_usu_term10 exactly as text, with no
                        ' trimming. On a mismatch the flow drops to idle and a new ID must be
                        ' entered.
                        If pass_usu_depass10 = pass_usu_term10 Then
                            num_menu_term_10 = "0,1,2,2,si"
                            CodeSearch10(id_usu_term10, nom_usu_term10)
                            ShowWelcome10(nom_usu_term10)

                        Else
                            s1 = "Password Incorrecto"
                            Linea1 = StringLen20(s1)
                            s1 = ""
                            Linea2 = StringLen20(s1)
                            resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_10 = "0"
                            Timer16.Enabled = True
                        End If

                    ' F clears the password typed so far, but the ID already accepted is kept.
                    Case "F"
                        pass_usu_depass10 = ""
                        s1 = "Introduzca Password:"
                        Linea1 = StringLen20(s1)
                        Linea2 = pass_usu_depass10
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                    Case Else

                        ' Only asterisks are shown, one per character. For example, after
                        ' "1","2","3" the buffer is "123", i_aa is 3 and the second line reads
                        ' "***".
                        pass_usu_depass10 = pass_usu_depass10 & Key
                        s1 = "Introduzca Password:"
                        Linea1 = StringLen20(s1)
                        i_aa = Len(pass_usu_depass10)
                        For aa = 1 To i_aa Step 1
                            s2 = s2 & "*"
                        Next aa
                        Linea2 = s2


                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)

                End Select
            ' Item 4 (clock-in) is selected. D moves down to the last item, Salir, which is drawn
            ' on the second line.
            Case "0,2"
                Select Case Key
                    Case "C"
                        s1 = ">3.- Acceso"
                        Linea1 = StringLen20(s1)
                        s1 = "4.- Fichaje"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,1"
                    Case "D"
                        s1 = "4.- Fichaje"
                        Linea1 = StringLen20(s1)
                        s1 = ">5.- Salir"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,3"
                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                    ' A opens the clock-in method submenu with fingerprint selected.
                    Case "A"
                        s1 = ">4.1.- Por Huella"
                        Linea1 = StringLen20(s1)
                        s1 = "4.2.- Por Password"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,2,1"
                End Select
            ' There is no C case because fingerprint is the top item. A starts identification and
            ' leaves the state for that call to change.
            Case "0,2,1"
                Select Case Key

                    Case "D"
                        s1 = "4.1.- Por Huella"
                        Linea1 = StringLen20(s1)
                        s1 = ">4.2.- Por Password"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,2,2"
                    Case "B"
                        s1 = ">4.- Fichaje"
                        Linea1 = StringLen20(s1)
                        s1 = "5.- Salir"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,2"
                    Case "A"
                        iniciar_identificacion_term10(10)
                End Select
            ' There is no D case because password is the bottom item. A opens ID entry for
            ' clock-in.
            Case "0,2,2"
                Select Case Key



                    Case "C"
                        s1 = ">4.1.- Por Huella"
                        Linea1 = StringLen20(s1)
                        s1 = "4.2.- Por Password"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,2,1"
                    Case "B"
                        s1 = ">4.- Fichaje"
                        Linea1 = StringLen20(s1)
                        s1 = "5.- Salir"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,2"
                    Case "A"
                        s1 = "Introduzca su ID:"
                        Linea1 = StringLen20(s1)
                        Linea2 = ""
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,2,2,1"


                End Select
            ' Same ID entry as "0,1,2,1", but B goes back to the clock-in submenu and an accepted
            ' ID leads to "0,2,2,2".
            Case "0,2,2,1"
                Select Case Key
                    Case "B"
                        s1 = "4.1.- Por Huella"
                        Linea1 = StringLen20(s1)
                        s1 = ">4.2.- Por Password"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,2,2"
                    Case "A"

                        ' As in door access, a lookup that leaves the state at "0" ends the flow
                        ' without a password prompt.
                        obtener_Datos_usuario_por_password10(id_usu_deID10)

                        If num_menu_term_10 <> "0" Then
                            num_menu_term_10 = "0,2,2,2"

                            pass_usu_depass10 = ""

                            s1 = "Introduzca Password:"
                            Linea1 = StringLen20(s1)
                            Linea2 = pass_usu_depass10
                            resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        Else
                        End If


                    Case "F"
                        id_usu_deID10 = ""
                        s1 = "Introduzca su ID:"
                        Linea1 = StringLen20(s1)
                        Linea2 = id_usu_deID10
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                    Case Else
                        id_usu_deID10 = id_usu_deID10 & Key
                        s1 = "Introduzca su ID:"
                        Linea1 = StringLen20(s1)
                        Linea2 = id_usu_deID10
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)

                End Select
            ' Same password check as "0,1,2,2". B here discards the ID as well and returns to ID
            ' entry.
            Case "0,2,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID10 = ""
                        s1 = "Introduzca su ID:"
                        Linea1 = StringLen20(s1)
                        Linea2 = id_usu_deID10
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,2,2,1"
                    Case "A"
                        If pass_usu_depass10 = pass_usu_term10 Then
                            num_menu_term_10 = "0,2,2,2,si"
                            CodeSearch10(id_usu_term10, nom_usu_term10)
                            ShowWelcome10(nom_usu_term10)

                        Else
                            s1 = "Password Incorrecto"
                            Linea1 = StringLen20(s1)
                            s1 = ""
                            Linea2 = StringLen20(s1)
                            resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_10 = "0"
                            Timer16.Enabled = True
                        End If

                    Case "F"
                        pass_usu_depass10 = ""
                        s1 = "Introduzca Password:"
                        Linea1 = StringLen20(s1)
                        Linea2 = pass_usu_depass10
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                    Case Else
                        pass_usu_depass10 = pass_usu_depass10 & Key
                        s1 = "Introduzca Password:"
                        Linea1 = StringLen20(s1)
                        ' For example, with "45" typed, contador is 2 and mala_huella becomes
                        ' "**".
                        contador = Len(pass_usu_depass10)
                        For aa = 1 To contador Step 1
                            mala_huella = mala_huella & "*"
                        Next aa
                        Linea2 = mala_huella
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                End Select
            ' On Salir, A and B do the same thing: both return to idle.
            Case "0,3"
                Select Case Key
                    Case "C"
                        s1 = ">4.- Fichaje"
                        Linea1 = StringLen20(s1)
                        s1 = "5.- Salir"
                        Linea2 = StringLen20(s1)
                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_10 = "0,2"
                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                    Case "A"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                End Select
            ' Password entry reached from a state set outside this handler. It is in the
            ' quick-entry exclusion list so its keys land here. Here F cancels the whole flow
            ' instead of clearing the entry, and every exit empties pass_usu_depass10.
            Case "0,4"
                Select Case Key
                    Case "B"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                        pass_usu_depass10 = ""
                    Case "A"
                        ' Success sets "0,1,2,si" and failure sets "0,1,2,no". Neither state has a
                        ' case in this Select, so the keypad is idle until the state changes
                        ' again.
                        If pass_usu_depass10 = pass_usu_term10 Then
                            num_menu_term_10 = "0,1,2,si"
                            pass_usu_depass10 = ""
                        Else
                            s1 = "Password Incorrecto"

                            Linea1 = StringLen20(s1)
                            s1 = ""
                            Linea2 = StringLen20(s1)
                            resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_10 = "0,1,2,no"
                            pass_usu_depass10 = ""
                            ' tTOutFinMis is set to 10 only on this failed-password path, just
                            ' before Timer16 is turned back on.
                            tTOutFinMis = 10
                            Timer16.Enabled = True
                        End If
                    Case "F"
                        Timer16.Enabled = True
                        num_menu_term_10 = "0"
                        pass_usu_depass10 = ""
                    Case Else


                        ' Keys are appended and masked the same way as in the other password
                        ' states, with one asterisk per character typed.
                        pass_usu_depass10 = pass_usu_depass10 & Key
                        s1 = "Introduzca Password:"
                        Linea1 = StringLen20(s1)
                        i_aa = Len(pass_usu_depass10)
                        For aa = 1 To i_aa Step 1
                            s2 = s2 & "*"
                        Next aa
                        Linea2 = s2


                        resultado = KBIOMAXctl10.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Keys in any state not listed, including the result states, change nothing except the
            ' timeout counters reset at the top.
            Case Else


        End Select


    End Sub

End Class
