' Handles each key press from the keypad of terminal 7 (the KBIOMAXctl7 control) as a state
' machine whose current state is the comma-separated path string num_menu_term_7, such as "0" for
' idle or "0,2,2,1". Each branch writes two lines, each padded by StringLen20, to the terminal
' display, stores typed digits in shared form fields and sets the next state. The typed DNI, ID
' and password are kept in cod_acc_term_7, id_usu_deID7 and pass_usu_depass7 between presses.
' Identification is handed to iniciar_identificacion_term7, obtener_Datos_usuario_por_password7
' and UserIdentify_DNI7. A password that matches pass_usu_term7 leads to CodeSearch7 and then
' ShowWelcome7. Branches that return to idle re-enable Timer13, which every key press first turns
' off.
Imports System.Math
Imports System.Timers
Imports System.Net.Mail
Imports System.Net.Sockets
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DxVBLib
Imports Knet.Kbiolibw7
Imports KimLib01
Imports System.Web.HttpUtility
Imports System.Runtime
Imports System.DirectoryServices
Imports Interop.NBioBSPCOMLib
Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The control raises this event with one key per call, so each call moves the menu at most one
    ''' step. Menus use C for up, D for down, A to select and B to go back or cancel.
    ''' </summary>
    Private Sub KBIOMAXctl7_OnKey(ByVal Key As String) Handles KBIOMAXctl7.OnKey
        Dim r As Byte
        Dim lineaArriba, lineaNormal, tec_nu As String
        Dim tt As Integer
        ' These locals start as Nothing, which string concatenation treats as empty, so each
        ' password mask is rebuilt from scratch on every press.
        Dim lineaArriba_pass, lineaNormal_pass, tec_nu_pass As String
        Dim tt_pass As Integer
        ' Every key press resets timeout_t7 and w7 and stops Timer13, so the timer is off while
        ' the user is working the keypad and runs again only after a branch turns it back on.
        timeout_t7 = 0
        Timer13.Enabled = False
        w7 = 0

        ' Shortcut mode applies when tt7.Text is "1" and the terminal is not collecting a password
        ' ("0,4", "0,1,2,2"), an ID ("0,1,2,1") or a DNI ("DNI_1"). Each shortcut branch exits the
        ' sub, so the main Select below runs only in those input states. For example, pressing 5
        ' at idle goes straight to fingerprint identification for door 7.
        If tt7.Text = "1" And num_menu_term_7 <> "0,4" And num_menu_term_7 <> "0,1,2,1" And num_menu_term_7 <> "0,1,2,2" And num_menu_term_7 <> "DNI_1" Then
            Select Case Key
                Case Is = "D"
                    ' DNI entry depends on the permitir_dni setting. When it is not "1", the user
                    ' gets a refusal message and the terminal returns to idle with Timer13
                    ' running.
                    If My.Settings.permitir_dni = "1" Then
                        lineaArriba = StringLen20("Introduzca su DNI")
                        lineaNormal = ""
                        puerta7 = 7
                        DNI_usu_deID7 = ""
                        cod_acc_term_7 = ""
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        ' "DNI_1" is one of the states excluded above, so the following digits
                        ' skip the shortcut block and reach the DNI_1 branch below.
                        num_menu_term_7 = "DNI_1"
                        Exit Sub
                    Else
                        lineaArriba = StringLen20("    SISTEMA DNI     ")
                        lineaNormal = StringLen20("    NO PERMITIDO    ")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"
                        cod_acc_term_7 = ""
                        Exit Sub
                    End If

                ' C starts password identification for door 7. The state "0,1,2,1" is also
                ' excluded from shortcut mode, so the typed ID digits are collected by the main
                ' Select.
                Case Is = "C"
                    lineaArriba = StringLen20("Introduzca su ID:")
                    lineaNormal = ""
                    puerta7 = 7
                    id_usu_deID7 = ""
                    r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                    num_menu_term_7 = "0,1,2,1"
                    Exit Sub

                ' Any other key marks door 7 as chosen ("0,1,2") and starts fingerprint or card
                ' identification at once.
                Case Else
                    num_menu_term_7 = "0,1,2"
                    puerta7 = 7
                    iniciar_identificacion_term7(7)
                    Exit Sub

            End Select
        End If

        ' The state strings follow the menu tree. "0,0", "0,0b", "0,1", "0,2" and "0,3" are menu
        ' items 1 to 5, and each further comma part is one level deeper in that item.
        Select Case num_menu_term_7
            Case "DNI_1"

                Select Case Key

                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"
                        cod_acc_term_7 = ""
                        Exit Sub

                    Case Is = "A"

                        ' Pressing A with no digits typed returns to idle and does no lookup.
                        If cod_acc_term_7 = "" Then
                            Timer13.Enabled = True
                            num_menu_term_7 = "0"
                            cod_acc_term_7 = ""
                            Exit Sub
                        End If
                        ' The state is set before the call, so any state that UserIdentify_DNI7
                        ' assigns takes precedence over "0,1,2".
                        num_menu_term_7 = "0,1,2"
                        UserIdentify_DNI7(cod_acc_term_7)
                        Exit Sub

                    ' C, D, E and F are ignored here, so they are never added to the DNI buffer.
                    Case Is = "F"

                    Case Is = "E"

                    Case Is = "D"

                    Case Is = "C"

                    Case Else
                        ' The DNI is shown unmasked. For example, after 1, 2 and 3 the second line
                        ' reads "123".
                        cod_acc_term_7 = cod_acc_term_7 & Key
                        lineaArriba = StringLen20("Introduzca su DNI")
                        lineaNormal = cod_acc_term_7
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        Exit Sub

                End Select

            ' Reaching idle clears any ID or password left over from an earlier session, whatever
            ' key was pressed.
            Case "0"
                id_usu_deID7 = ""
                pass_usu_depass7 = ""

                Select Case Key

                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"
                        Exit Sub

                    ' A from idle skips the menus and starts fingerprint identification in the
                    ' Fichaje-by-fingerprint state "0,2,1".
                    Case Is = "A"
                        num_menu_term_7 = "0,2,1"
                        iniciar_identificacion_term7(7)
                        Exit Sub

                    ' C from idle jumps straight to the door prompt of menu 3 (Acceso).
                    Case Is = "C"
                        lineaArriba = StringLen20("3.1.- Puerta Numero?")
                        lineaNormal = StringLen20("")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,1,1"
                        Exit Sub

                    ' Any other key opens the main menu with item 1 highlighted.
                    Case Else
                        lineaArriba = StringLen20(">1.- Incidencia")
                        lineaNormal = StringLen20("2.- Incidencia Temporizada")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,0"
                        Exit Sub

                End Select

            ' The main menu shows two items at a time, and ">" marks the selected one. C and D
            ' move between states "0,0", "0,0b", "0,1", "0,2" and "0,3". Pressing C on the first
            ' item redraws that same item.
            Case "0,0"

                Select Case Key

                    Case Is = "C"
                        lineaArriba = StringLen20(">1.- Incidencia")
                        lineaNormal = StringLen20("2.- Incidencia Temporizada")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,0"
                        Exit Sub

                    Case Is = "D"
                        lineaArriba = StringLen20(">2.- Incidencia Temporizada")
                        lineaNormal = StringLen20("3.- Acceso")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,0b"
                        Exit Sub

                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"

                    Case Is = "A"
                        lineaArriba = StringLen20("1.1.- N. Incidencia?")
                        lineaNormal = StringLen20("")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,0,1"
                        Exit Sub

                End Select
            ' The incident number is a single key. The first key that is not B, A, C or F is
            ' stored in inci_term7, and the screen asks for a fingerprint or card. D and E are not
            ' in the ignored list, so they are stored like digits.
            Case "0,0,1"

                Select Case Key
                    Case Is = "B"
                        lineaArriba = StringLen20(">1.- Incidencia")
                        lineaNormal = StringLen20("2.- Incidencia Temporizada")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,0"
                        Exit Sub

                    Case Is = "A", "C", "F"
                    Case Else
                        lineaArriba = StringLen20("Incidencia N. " & Key)
                        lineaNormal = StringLen20("Ponga huella o Tarjeta")
                        inci_term7 = Key
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,0,2"
                        Exit Sub

                End Select

            ' While the terminal waits for a fingerprint or card, A starts identification again
            ' and B cancels to idle.
            Case "0,0,2"

                Select Case Key
                    Case Is = "A"
                        iniciar_identificacion_term7(7)

                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"

                End Select

            ' This handler never sets "0,0,2,1". A records the clocking for id_usu_term7, which
            ' Int truncates to a whole number.
            Case "0,0,2,1"

                Select Case Key

                    Case Is = "A"

                        anotar_fichaje7(Int(id_usu_term7))
                        ' seg_fich7 is read after anotar_fichaje7 returns, so a value it sets
                        ' during that call decides whether the welcome is shown. The flag is then
                        ' reset to "0" so the next clocking starts clean.
                        If seg_fich7 = "1" Then
                            num_menu_term_7 = "0,2,2,2,si"
                            CodeSearch7(id_usu_term7, nom_usu_term7)
                            ShowWelcome7(nom_usu_term7)
                            seg_fich7 = "0"
                        End If


                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"

                End Select

            ' Item 2 (Incidencia Temporizada) is highlighted here. D scrolls to item 3 and C
            ' scrolls back to item 1.
            Case "0,0b"

                Select Case Key

                    Case Is = "C"
                        lineaArriba = StringLen20(">1.- Incidencia")
                        lineaNormal = StringLen20("2.- Incidencia Temporizada")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,0"
                        Exit Sub

                    Case Is = "D"
                        lineaArriba = StringLen20(">3.- Acceso")
                        lineaNormal = StringLen20("4.- Fichaje")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,1"
                        Exit Sub

                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"

                    Case Is = "A"
                        lineaArriba = StringLen20("2.1.- N. Incidencia T?")
                        lineaNormal = StringLen20("")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,0b,1"
                        Exit Sub

                End Select

            ' A timed incident uses the same inci_term7 field as a plain incident. In this
            ' handler, the two are told apart by the state path ("0,0b,..." rather than
            ' "0,0,...").
            Case "0,0b,1"

                Select Case Key
                    Case Is = "B"
                        lineaArriba = StringLen20(">2.- Incidencia Temporizada")
                        lineaNormal = StringLen20("3.- Acceso")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,0b"
                        Exit Sub

                    ' The other letter keys are ignored; a digit is the timed incident number.
                    Case Is = "A", "C", "D", "E", "F"
                    Case Else
                        lineaArriba = StringLen20("Incidencia T. N. " & Key)
                        lineaNormal = StringLen20("Ponga huella o Tarjeta")
                        inci_term7 = Key
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,0b,2"
                        Exit Sub

                End Select
            ' The terminal waits for a fingerprint or card for the timed incident, and the keys
            ' work the same as in "0,0,2".
            Case "0,0b,2"
                Select Case Key

                    Case Is = "A"
                        iniciar_identificacion_term7(7)

                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"

                End Select

            ' Unlike "0,0,2,1", A here only records the clocking. It does not check seg_fich7 or
            ' show a welcome.
            Case "0,0b,2,1"

                Select Case Key

                    Case Is = "A"
                        anotar_fichaje7(Int(id_usu_term7))

                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"

                End Select


            ' Item 3 (Acceso) is highlighted, and A asks for a door number.
            Case "0,1"

                Select Case Key
                    Case Is = "C"
                        lineaArriba = StringLen20(">2.- Incidencia Temporizada")
                        lineaNormal = StringLen20("3.- Acceso")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,0b"
                        Exit Sub

                    Case Is = "D"
                        lineaArriba = StringLen20(">4.- Fichaje")
                        lineaNormal = StringLen20("5.- Salir")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,2"
                        Exit Sub

                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"

                    Case Is = "A"
                        lineaArriba = StringLen20("3.1.- Puerta Numero?")
                        lineaNormal = StringLen20("")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,1,1"
                        Exit Sub

                End Select

            ' The door number is a single digit. For example, key 4 sets puerta7 to 4 and shows
            ' "Puerta N.4 Escoja:", so doors 0 to 9 can be chosen.
            Case "0,1,1"

                Select Case Key

                    Case Is = "B"
                        lineaArriba = StringLen20(">3.- Acceso")
                        lineaNormal = StringLen20("4.- Fichaje")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,1"
                    ' A, C, D, E and F are ignored here, so only digits reach Int below.
                    Case Is = "A", "C", "D", "E", "F"
                    Case Else

                        puerta7 = Int(Key)
                        lineaArriba = StringLen20("Puerta N." & Key & " Escoja:")
                        lineaNormal = StringLen20("1.Hue 2.Cod 3.Tarj")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,1,2"
                        Exit Sub
                End Select

            ' The user picks how to identify for the chosen door: 1 or A for fingerprint, 2 for ID
            ' and password, 3 for card.
            Case "0,1,2"

                Select Case Key

                    Case Is = "B"
                        lineaArriba = StringLen20("3.1.- Numero de Puerta?")
                        lineaNormal = StringLen20("")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,1,1"
                        Exit Sub

                    Case Is = "1"
                        'identificado con huella
                        iniciar_identificacion_term7(7)
                        Exit Sub

                    ' Only the prompt changes for a card. The state stays "0,1,2", so later keys
                    ' are still handled by this branch.
                    Case Is = "3"
                        lineaArriba = StringLen20("Pase su tarjeta:")
                        lineaNormal = ""
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        Exit Sub


                    Case Is = "2"
                        'entramos en identificacion por password
                        lineaArriba = StringLen20("Introduzca su ID:")
                        lineaNormal = ""
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,1,2,1"
                        Exit Sub

                    Case Is = "A"
                        iniciar_identificacion_term7(7)
                        Exit Sub


                End Select
            ' The user types the ID that password identification will look up. F clears it, and
            ' any key other than A, B or F is appended, letters included.
            Case "0,1,2,1"

                Select Case Key

                    Case Is = "B"
                        'si pulsamos B borramos el numero
                        lineaArriba = StringLen20("Puerta N." & puerta7 & " Escoja:")
                        lineaNormal = StringLen20("1.Hue 2.Cod 3.Tarj")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,1,2"
                        Exit Sub

                    Case Is = "A"
                        obtener_Datos_usuario_por_password7(id_usu_deID7)
                        ' If obtener_Datos_usuario_por_password7 leaves the state at "0", no
                        ' password prompt is shown and the terminal stays idle.
                        If num_menu_term_7 <> "0" Then
                            num_menu_term_7 = "0,1,2,2"
                            ' The password buffer is cleared before the prompt, so keys typed
                            ' earlier are not counted in the new password.
                            pass_usu_depass7 = ""
                            lineaArriba = StringLen20("Introduzca Password:")
                            lineaNormal = pass_usu_depass7
                            r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                            Exit Sub
                        End If

                    Case Is = "F"
                        id_usu_deID7 = ""
                        lineaArriba = StringLen20("Introduzca su ID:")
                        lineaNormal = id_usu_deID7
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)

                    Case Else
                        id_usu_deID7 = id_usu_deID7 & Key
                        lineaArriba = StringLen20("Introduzca su ID:")
                        lineaNormal = id_usu_deID7
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)

                End Select

            ' The typed password is checked against pass_usu_term7 when A is pressed. B goes back
            ' to ID entry with the ID cleared, and F clears only the password.
            Case "0,1,2,2"
                Select Case Key
                    Case Is = "B"
                        id_usu_deID7 = ""
                        lineaArriba = StringLen20("Introduzca su ID:")
                        lineaNormal = id_usu_deID7
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,1,2,1"

                    Case Is = "A"
                        ' On a match, the state becomes "0,1,2,2,si" before CodeSearch7 and
                        ' ShowWelcome7 run. On a mismatch, an error is shown and the terminal
                        ' returns to idle with Timer13 on.
                        If pass_usu_depass7 = pass_usu_term7 Then
                            num_menu_term_7 = "0,1,2,2,si"
                            CodeSearch7(id_usu_term7, nom_usu_term7)
                            ShowWelcome7(nom_usu_term7)
                            Exit Sub

                        Else
                            lineaArriba = StringLen20("Password Incorrecto")
                            lineaNormal = StringLen20("")
                            r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                            num_menu_term_7 = "0"
                            Timer13.Enabled = True
                            Exit Sub
                        End If
                    Case Is = "F"
                        pass_usu_depass7 = ""
                        lineaArriba = StringLen20("Introduzca Password:")
                        lineaNormal = pass_usu_depass7
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                    Case Else
                        pass_usu_depass7 = pass_usu_depass7 & Key
                        lineaArriba = StringLen20("Introduzca Password:")

                        ' The password is shown as one asterisk per character. For example, after
                        ' typing 1, 2 and 3 the buffer is "123", tt is 3 and the display reads
                        ' "***".
                        tt = Len(pass_usu_depass7)

                        For i As Integer = 1 To tt
                            tec_nu = tec_nu & "*"
                        Next
                        lineaNormal = tec_nu
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                End Select

            ' Item 4 (Fichaje) is highlighted. Item 5 is the last one, so pressing D draws it on
            ' the second line with the marker instead of scrolling further.
            Case "0,2"

                Select Case Key
                    Case Is = "C"
                        lineaArriba = StringLen20(">3.- Acceso")
                        lineaNormal = StringLen20("4.- Fichaje")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,1"
                    Case Is = "D"
                        lineaArriba = StringLen20("4.- Fichaje")
                        lineaNormal = StringLen20(">5.- Salir")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,3"

                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"

                    Case Is = "A"
                        lineaArriba = StringLen20(">4.1.- Por Huella")
                        lineaNormal = StringLen20("4.2.- Por Password")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,2,1"
                        Exit Sub

                End Select

            ' Fichaje submenu with "4.1 Por Huella" highlighted. A starts fingerprint
            ' identification and D moves to 4.2.
            Case "0,2,1"

                Select Case Key

                    Case Is = "D"
                        lineaArriba = StringLen20("4.1.- Por Huella")
                        lineaNormal = StringLen20(">4.2.- Por Password")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,2,2"
                    Case Is = "B"
                        lineaArriba = StringLen20(">4.- Fichaje")
                        lineaNormal = StringLen20("5.- Salir")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,2"

                    Case Is = "A"
                        iniciar_identificacion_term7(7)

                End Select
            ' "4.2 Por Password" is highlighted, and A opens ID entry for clocking in state
            ' "0,2,2,1".
            Case "0,2,2"

                Select Case Key

                    Case Is = "C"
                        lineaArriba = StringLen20(">4.1.- Por Huella")
                        lineaNormal = StringLen20("4.2.- Por Password")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,2,1"
                    Case Is = "B"
                        lineaArriba = StringLen20(">4.- Fichaje")
                        lineaNormal = StringLen20("5.- Salir")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,2"
                    Case Is = "A"
                        lineaArriba = StringLen20("Introduzca su ID:")
                        lineaNormal = ""
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,2,2,1"


                End Select
            ' ID entry works as in "0,1,2,1", but B returns to the Fichaje submenu and a
            ' successful lookup leads to "0,2,2,2".
            Case "0,2,2,1"

                Select Case Key

                    Case Is = "B"
                        'si pulsamos B borramos el numero
                        lineaArriba = StringLen20("4.1.- Por Huella")
                        lineaNormal = StringLen20(">4.2.- Por Password")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,2,2"
                        Exit Sub


                    Case Is = "A"
                        obtener_Datos_usuario_por_password7(id_usu_deID7)
                        If num_menu_term_7 <> "0" Then
                            num_menu_term_7 = "0,2,2,2"
                            pass_usu_depass7 = ""
                            lineaArriba = StringLen20("Introduzca Password:")
                            lineaNormal = pass_usu_depass7
                            r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        End If
                    Case Is = "F"
                        id_usu_deID7 = ""
                        lineaArriba = StringLen20("Introduzca su ID:")
                        lineaNormal = id_usu_deID7
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                    Case Else
                        id_usu_deID7 = id_usu_deID7 & Key
                        lineaArriba = StringLen20("Introduzca su ID:")
                        lineaNormal = id_usu_deID7
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)

                End Select

            ' Password entry for clocking. Success sets "0,2,2,2,si", the same state that
            ' "0,0,2,1" uses after a recorded clocking with seg_fich7 set.
            Case "0,2,2,2"
                Select Case Key

                    Case Is = "B"
                        id_usu_deID7 = ""

                        'si pulsamos B borramos el numero
                        lineaArriba = StringLen20("Introduzca su ID:")
                        lineaNormal = id_usu_deID7
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,2,2,1"

                    Case Is = "A"
                        If pass_usu_depass7 = pass_usu_term7 Then
                            num_menu_term_7 = "0,2,2,2,si"
                            CodeSearch7(id_usu_term7, nom_usu_term7)
                            ShowWelcome7(nom_usu_term7)
                            Exit Sub

                        Else
                            lineaArriba = StringLen20("Password Incorrecto")
                            lineaNormal = StringLen20("")
                            r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                            num_menu_term_7 = "0"
                            Timer13.Enabled = True
                            Exit Sub
                        End If

                    Case Is = "F"
                        pass_usu_depass7 = ""
                        lineaArriba = StringLen20("Introduzca Password:")
                        lineaNormal = pass_usu_depass7
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)

                    Case Else

                        pass_usu_depass7 = pass_usu_depass7 & Key
                        lineaArriba = StringLen20("Introduzca Password:")

                        ' This uses its own counter and mask string, tt_pass and tec_nu_pass, but
                        ' builds the asterisks the same way as in "0,1,2,2".
                        tt_pass = Len(pass_usu_depass7)

                        For i As Integer = 1 To tt_pass
                            tec_nu_pass = tec_nu_pass & "*"
                        Next
                        lineaNormal = tec_nu_pass
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)

                End Select

            ' Item 5 (Salir) is highlighted, and both A and B return to idle with Timer13 on.
            Case "0,3"

                Select Case Key
                    Case Is = "C"
                        lineaArriba = StringLen20(">4.- Fichaje")
                        lineaNormal = StringLen20("5.- Salir")
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                        num_menu_term_7 = "0,2"
                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"

                    Case Is = "A"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"
                End Select

            ' This handler never sets "0,4". It is a password-only check that leaves no output on
            ' the display when the password matches. B and F cancel to idle with the buffer
            ' cleared.
            Case "0,4"

                Select Case Key
                    Case Is = "B"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"
                        pass_usu_depass7 = ""

                    Case Is = "A"
                        ' Both outcomes clear the typed password. A match sets "0,1,2,si" and a
                        ' mismatch sets "0,1,2,no", and the mismatch also shows an error, sets
                        ' tTOutFinMis to 10 and restarts Timer13.
                        If pass_usu_depass7 = pass_usu_term7 Then
                            num_menu_term_7 = "0,1,2,si"
                            pass_usu_depass7 = ""
                            Exit Sub
                        Else
                            lineaArriba = StringLen20("Password Incorrecto")
                            lineaNormal = StringLen20("")
                            r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                            num_menu_term_7 = "0,1,2,no"
                            pass_usu_depass7 = ""
                            tTOutFinMis = 10
                            Timer13.Enabled = True
                            Exit Sub
                        End If
                    Case Is = "F"
                        Timer13.Enabled = True
                        num_menu_term_7 = "0"
                        pass_usu_depass7 = ""

                    Case Else
                        pass_usu_depass7 = pass_usu_depass7 & Key
                        lineaArriba = StringLen20("Introduzca Password:")

                        tt_pass = Len(pass_usu_depass7)

                        For i As Integer = 1 To tt_pass
                            tec_nu_pass = tec_nu_pass & "*"
                        Next
                        lineaNormal = tec_nu_pass
                        r = KBIOMAXctl7.WriteDisplay(lineaArriba + lineaNormal)
                End Select

        End Select

    End Sub

End Class
