' Drives the keypad of terminal 11 as a menu state machine. Each key event from KBIOMAXctl11 is
' read against the string state num_menu_term_11, which this handler both checks and rewrites, and
' most transitions redraw the display by joining two pieces of text and sending them through
' WriteDisplay. When tt11.Text is "1", keys first take a shortcut into DNI entry, ID entry or
' identification. In the numbered menus, C and D move a ">" cursor through five items, A enters
' the selected item, B backs out and F clears typed input. Typed ID, DNI and password text builds
' up in form-level fields that obtener_Datos_usuario_por_password11, UserIdentify_DNI11 and the
' password comparisons consume, and every assignment of "0" here comes with Timer17 being enabled.
Imports System.Math
Imports NITGEN.SDK.NBioBSP
#If Win64 Then
Imports Interop.DxVBLib
#Else
Imports DxVBLib.DxCapture
#End If
Imports System.Web.HttpUtility
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one key press from terminal 11. Key is compared with the letters A–F, and any other
    ''' key is treated as typed input. The handler returns nothing; its effect is the new
    ''' num_menu_term_11, the display text and the fields it fills.
    ''' </summary>
    Private Sub KBIOMAXctl11_OnKey(ByVal Key As String) Handles KBIOMAXctl11.OnKey

        Dim Linea1 As String = Nothing
        Dim texto As String
        Dim resultado As Byte

        ' Every key press clears timeout_t11 and w11 and stops Timer17. Only the branches that
        ' return to the main menu, or end a password check, turn Timer17 back on.
        timeout_t11 = 0
        Timer17.Enabled = False
        w11 = 0
        ' Shortcut mode applies only when tt11.Text is "1" and the terminal is not already
        ' collecting a password ("0,4", "0,1,2,2"), an ID ("0,1,2,1") or a DNI ("DNI_1").
        ' Excluding those states lets their digits reach the state switch below instead of
        ' restarting identification. VB's And evaluates every comparison, which is harmless here
        ' because all of them are plain string tests.
        If tt11.Text = "1" And num_menu_term_11 <> "0,4" And num_menu_term_11 <> "0,1,2,1" And num_menu_term_11 <> "0,1,2,2" And num_menu_term_11 <> "DNI_1" Then
            Select Case Key
                ' D opens DNI entry only when the permitir_dni setting is "1". Otherwise it shows
                ' the refusal message, returns to state "0", re-enables Timer17 and leaves.
                Case "D"
                    'MODO DNI
                    If My.Settings.permitir_dni = "1" Then
                        'MODO DNI PERMITIDO
                        texto = "Introduzca su DNI"
                        ' The prompt goes through KimLib01.StringLen20 and the typed text is
                        ' appended after it, so later redraws in "DNI_1" show the growing buffer
                        ' after the same prompt.
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ""
                        ' Door 11 and an empty DNI buffer are set before the prompt so the next
                        ' digits start a fresh code. This branch has no Exit Sub, so execution
                        ' falls into the state switch with state "DNI_1" and Key "D", and the DNI
                        ' menu ignores that key.
                        puerta11 = 11
                        DNI_usu_deID11 = ""
                        cod_acc_term_11 = ""
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("DNI_1")
                    Else
                        'MODO DNI NO PEMITIDO
                        texto = "    SISTEMA DNI     "
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "    NO PERMITIDO    "
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"
                        cod_acc_term_11 = ""
                        Exit Sub
                    End If
                ' C skips the door and method menus and goes straight to ID entry, the same state
                ' "0,1,2,1" that the menu path reaches through method 2.
                Case "C"
                    'PERMITE IDENTIFICARSE POR ID
                    texto = "Introduzca su ID:"
                    Linea1 = KimLib01.StringLen20(texto)
                    texto = ""
                    puerta11 = 11
                    id_usu_deID11 = ""
                    resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                    num_menu_term_11 = "0,1,2,1"
                    Exit Sub
                ' Any other key starts identification at door 11 with state "0,1,2", the same
                ' state the door-and-method menu holds before calling
                ' iniciar_identificacion_term11.
                Case Else
                    num_menu_term_11 = ("0,1,2")
                    puerta11 = 11
                    iniciar_identificacion_term11(11)
                    Exit Sub
            End Select
        End If

        ' The rest of the handler depends on the current state. States without a case here, such
        ' as the "si" and "no" results set after a password check, fall to the empty Case Else.
        Select Case num_menu_term_11

            Case "DNI_1"
                'MENU DNI
                Select Case Key
                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"
                        cod_acc_term_11 = ""
                    Case "A"
                        ' Submitting an empty DNI acts like cancel instead of calling
                        ' UserIdentify_DNI11 with an empty string.
                        If cod_acc_term_11 = "" Then
                            Timer17.Enabled = True
                            num_menu_term_11 = "0"
                            cod_acc_term_11 = ""
                        Else
                            ' The state moves to "0,1,2" before UserIdentify_DNI11 runs. Because
                            ' this handler changes nothing afterwards, any state that call sets is
                            ' the one left in place.
                            num_menu_term_11 = ("0,1,2")
                            UserIdentify_DNI11(cod_acc_term_11)
                        End If

                    Case "F"
                    Case "E"
                    Case "D"
                    Case "C"
                    Case Else
                        ' Example: with cod_acc_term_11 "123" and key "4", the buffer becomes
                        ' "1234" and is shown right after the fixed prompt.
                        cod_acc_term_11 = cod_acc_term_11 + Key
                        texto = "Introduzca su DNI"
                        resultado = KBIOMAXctl11.WriteDisplay(KimLib01.StringLen20(texto) + cod_acc_term_11)
                End Select
            Case "0"
                'MENU PRINCIPAL-INICIAL
                id_usu_deID11 = ""
                pass_usu_depass11 = ""
                ' From the main menu: B stays at "0" and re-enables Timer17. A starts
                ' identification with state "0,2,1". C jumps straight to the door-number prompt of
                ' item 3. Any other key opens the menu at item 1.
                Select Case Key
                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"
                    Case "A"
                        num_menu_term_11 = ("0,2,1")
                        iniciar_identificacion_term11(11)
                    Case "C"
                        texto = "3.1.- Puerta Numero?"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ""
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,1,1")

                    Case Else
                        texto = ">1.- Incidencia"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "2.- Incidencia Temporizada"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,0")
                End Select

            ' Item 1 (incident). D shows item 2 at the top and moves to "0,0b". C redraws item 1
            ' because it is already the first item. A asks for the incident number.
            Case "0,0"
                'MENU 0,0 SECUNCIACION DE INCIDENCI
                Select Case Key
                    Case "C"
                        texto = ">1.- Incidencia"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "2.- Incidencia Temporizada"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,0")
                    Case "D"
                        texto = ">2.- Incidencia Temporizada"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "3.- Acceso"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,0b")
                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"
                    Case "A"
                        texto = "1.1.- N. Incidencia?"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ""
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,0,1")

                End Select

            ' The next key is taken as the incident number, while A, C and F are ignored and B
            ' returns to item 1. Example: key "7" stores inci_term11 = "7", shows "Incidencia N.
            ' 7" and asks for a fingerprint or card.
            Case "0,0,1"
                'MENU Numero de Incidencia
                Select Case Key
                    Case "B"
                        texto = ">1.- Incidencia"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "2.- Incidencia Temporizada"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,0")
                    Case "A"
                    Case "C"
                    Case "F"

                    Case Else
                        texto = "Incidencia N. " & Key
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "Ponga huella o Tarjeta"
                        texto = KimLib01.StringLen20(texto)
                        inci_term11 = Key
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,0,2")
                End Select

            ' A starts identification at door 11 and leaves the state at "0,0,2". B cancels to the
            ' main menu.
            Case "0,0,2"
                'MENU NUMERO DE PUERTA
                Select Case Key
                    Case "A"
                        'Me identifica por huella,password, codigo o tarjeta
                        iniciar_identificacion_term11(11)
                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"

                End Select

            ' A records the entry with anotar_fichaje11, passing id_usu_term11 through Int (for
            ' example "42" gives 42). If seg_fich11 is "1" afterwards, the state becomes
            ' "0,2,2,2,si", the user code and welcome are shown, and seg_fich11 is set back to "0"
            ' so the next record starts clean.
            Case "0,0,2,1"
                'MENU NUMERO DE PUERTA inci
                Select Case Key
                    Case "A"
                        anotar_fichaje11(Int(id_usu_term11))
                        If seg_fich11 = "1" Then
                            num_menu_term_11 = "0,2,2,2,si"
                            CodeSearch11(id_usu_term11, nom_usu_term11)
                            ShowWelcome11(nom_usu_term11)
                            seg_fich11 = "0"
                        Else

                        End If
                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"

                End Select

            ' Item 2 (timed incident) mirrors item 1: C returns to item 1 at "0,0", D advances to
            ' item 3 at "0,1", and A asks for the timed incident number.
            Case "0,0b"
                'MENU 0,0b SECUNCIACION DE INCIDENCI TEMPORIZADA
                Select Case Key
                    Case "C"
                        texto = ">1.- Incidencia"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "2.- Incidencia Temporizada"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,0")
                    Case "D"
                        texto = ">3.- Acceso"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "4.- Fichaje"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,1")
                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"
                    Case "A"
                        texto = "2.1.- N. Incidencia T?"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ""
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,0b,1")
                End Select

            ' Works like "0,0,1", but all of A to F are ignored here, so only other keys become
            ' inci_term11. The prompt reads "Incidencia T. N." and the state moves to "0,0b,2".
            Case "0,0b,1"
                'MENU NUMERO DE INCIDENCIA t
                Select Case Key
                    Case "B"
                        texto = ">2.- Incidencia Temporizada"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "3.- Acceso"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,0b")
                    Case "A", "C", "D", "E", "F"
                    Case Else
                        texto = "Incidencia T. N. " & Key
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "Ponga huella o Tarjeta"
                        texto = KimLib01.StringLen20(texto)
                        inci_term11 = Key
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,0b,2")
                End Select

            ' Works like "0,0,2": A starts identification at door 11 and B returns to the main
            ' menu.
            Case "0,0b,2"
                'MENU NUMERO DE PUERTA inci t
                Select Case Key
                    Case "A"
                        'Me identifica por huella,password, codigo o tarjeta
                        iniciar_identificacion_term11(11)
                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"

                End Select

            ' A records the entry through anotar_fichaje11. Unlike "0,0,2,1", there is no
            ' seg_fich11 check and the state is left unchanged.
            Case "0,0b,2,1"
                'MENU NUMERO DE PUERTA inci t
                Select Case Key
                    Case "A"
                        anotar_fichaje11(Int(id_usu_term11))

                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"

                End Select

            ' Item 3 (access): C goes back to item 2, D forward to item 4, and A asks for a door
            ' number.
            Case "0,1"
                Select Case Key
                    Case "C"
                        texto = ">2.- Incidencia Temporizada"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "3.- Acceso"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,0b")
                    Case "D"
                        texto = ">4.- Fichaje"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "5.- Salir"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,2")
                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"
                    Case "A"
                        texto = "3.1.- Puerta Numero?"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ""
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,1,1")
                End Select

            ' A single key selects the door, while A to F are ignored and B returns to item 3.
            Case "0,1,1"
                'MENU NUMERO DE PUERTA fic
                Select Case Key
                    Case "B"
                        texto = ">3.- Acceso"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "4.- Fichaje"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,1")
                    Case "A"
                    Case "C"
                    Case "D", "E", "F"
                    Case Else
                        ' Example: key "2" sets puerta11 to 2 through Int and shows "Puerta N.2
                        ' Escoja:" above the three method choices.
                        puerta11 = Int(Key)
                        texto = "Puerta N." & Key & " Escoja:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "1.Hue 2.Cod 3.Tarj"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,1,2")
                End Select

            ' Method choice for the chosen door: "1" or A starts identification, "2" opens ID
            ' entry, "3" shows the card prompt without changing state, and B returns to the
            ' door-number prompt.
            Case "0,1,2"
                'MENU DE identificacion por 1. Huella 2.Password 3.Tarjeta 
                Select Case Key
                    Case "B"
                        texto = "3.1.- Numero de Puerta?"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ""
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,1,1")
                    Case "1"
                        iniciar_identificacion_term11(11)
                    Case "3"
                        texto = "Pase su tarjeta:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ""
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                    Case "2"
                        texto = "Introduzca su ID:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ""
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,1,2,1")

                    Case "A"
                        iniciar_identificacion_term11(11)

                End Select

            ' ID entry: keys append to id_usu_deID11, F clears it, B goes back to the method
            ' choice, and A looks the ID up.
            Case "0,1,2,1"
                'MENU DE identificacion por ID

                Select Case Key
                    Case "B"
                        texto = "Puerta N." & puerta11 & " Escoja:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "1.Hue 2.Cod 3.Tarj"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,1,2")

                    Case "A"
                        ' obtener_Datos_usuario_por_password11 receives the typed ID. The password
                        ' prompt appears only if num_menu_term_11 is not "0" after the call, so a
                        ' call that leaves the state at "0" ends the flow without further display
                        ' from this handler.
                        obtener_Datos_usuario_por_password11(id_usu_deID11)
                        If num_menu_term_11 <> "0" Then
                            num_menu_term_11 = ("0,1,2,2")
                            pass_usu_depass11 = ""
                            texto = "Introduzca Password:"
                            Linea1 = KimLib01.StringLen20(texto)
                            texto = pass_usu_depass11
                            resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)

                        Else
                        End If
                    ' F empties the ID and redraws the bare prompt without leaving ID entry.
                    Case "F"
                        id_usu_deID11 = ""
                        texto = "Introduzca su ID:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = id_usu_deID11
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                    Case Else
                        ' Example: id_usu_deID11 "4" plus key "7" gives "47", shown in clear on
                        ' the display, unlike passwords, which are masked.
                        id_usu_deID11 = id_usu_deID11 + Key
                        texto = "Introduzca su ID:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = id_usu_deID11
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)

                End Select

            ' Password entry after an ID lookup: B restarts ID entry with an empty ID, F clears
            ' the typed password, and any other key is appended.
            Case "0,1,2,2"
                'MENU DE identificacion por PASSWORD 
                Select Case Key
                    Case "B"
                        id_usu_deID11 = ""
                        texto = "Introduzca su ID:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = id_usu_deID11
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,1,2,1")

                    Case "A"

                        ' The typed password is compared as a plain string with pass_usu_term11.
                        ' On a match the state becomes "0,1,2,2,si", which has no case in this
                        ' switch, so later keys do nothing here unless the shortcut mode above
                        ' takes them.
                        If pass_usu_depass11 = pass_usu_term11 Then
                            num_menu_term_11 = "0,1,2,2,si"
                            CodeSearch11(id_usu_term11, nom_usu_term11)
                            ShowWelcome11(nom_usu_term11)

                        Else
                            ' A wrong password shows the error, returns to the main menu and
                            ' re-enables Timer17. The typed text is cleared when the main menu
                            ' handles the next key.
                            texto = "Password Incorrecto"
                            Linea1 = KimLib01.StringLen20(texto)
                            texto = ""
                            texto = KimLib01.StringLen20(texto)
                            resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                            num_menu_term_11 = ("0")
                            Timer17.Enabled = True
                        End If

                    Case "F"
                        pass_usu_depass11 = ""
                        texto = "Introduzca Password:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = pass_usu_depass11
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                    Case Else
                        ' Any key not handled above, C, D and E included, is appended as a
                        ' password character.
                        pass_usu_depass11 = pass_usu_depass11 + Key
                        texto = "Introduzca Password:"
                        Linea1 = KimLib01.StringLen20(texto)
                        ' asteriscos starts as Nothing, and in VB concatenating Nothing with "*"
                        ' yields "*". The loop therefore builds one asterisk per typed character:
                        ' after keys "1", "2", "3" the display shows "***".
                        Dim asteriscos As String
                        For j11 As Integer = 1 To Len(pass_usu_depass11)
                            asteriscos = asteriscos & "*"
                        Next j11
                        texto = asteriscos
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                End Select

            ' Item 4 (clock-in): C goes back to item 3, D forward to item 5, and A opens the
            ' sub-menu of fingerprint or password.
            Case "0,2"
                Select Case Key
                    Case "C"
                        texto = ">3.- Acceso"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "4.- Fichaje"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,1")
                    Case "D"
                        texto = "4.- Fichaje"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ">5.- Salir"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,3")
                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"
                    Case "A"
                        texto = ">4.1.- Por Huella"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "4.2.- Por Password"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,2,1")

                End Select

            ' Sub-item 4.1 (fingerprint): D moves to 4.2, B goes back to item 4, and A starts
            ' identification. C has no case because 4.1 is the first sub-item.
            Case "0,2,1"
                Select Case Key
                    Case "D"
                        texto = "4.1.- Por Huella"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ">4.2.- Por Password"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,2,2")
                    Case "B"
                        texto = ">4.- Fichaje"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "5.- Salir"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,2")
                    Case "A"
                        iniciar_identificacion_term11(11)
                End Select

            ' Sub-item 4.2 (password): C goes back to 4.1, B back to item 4, and A opens ID entry
            ' at "0,2,2,1".
            Case "0,2,2"
                'RELLENAR ID GENERADO POR TECLADO
                Select Case Key
                    Case "C"
                        texto = ">4.1.- Por Huella"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "4.2.- Por Password"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,2,1")
                    Case "B"
                        texto = ">4.- Fichaje"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "5.- Salir"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,2")
                    Case "A"
                        texto = "Introduzca su ID:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ""
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,2,2,1")
                End Select

            ' The same ID entry as "0,1,2,1", except that B returns to sub-item 4.2 and a
            ' successful lookup moves to "0,2,2,2". This keeps the clock-in path in its own
            ' states, separate from the access path.
            Case "0,2,2,1"
                'RELLENAR ID GENERADO POR TECLADO
                Select Case Key
                    Case "B"
                        texto = "4.1.- Por Huella"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = ">4.2.- Por Password"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,2,2")

                    Case "A"
                        obtener_Datos_usuario_por_password11(id_usu_deID11)
                        If num_menu_term_11 <> "0" Then
                            num_menu_term_11 = ("0,2,2,2")
                            pass_usu_depass11 = ""
                            texto = "Introduzca Password:"
                            Linea1 = KimLib01.StringLen20(texto)
                            texto = pass_usu_depass11
                            resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)

                        Else
                        End If
                    Case "F"
                        id_usu_deID11 = ""
                        texto = "Introduzca su ID:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = id_usu_deID11
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                    Case Else
                        id_usu_deID11 = id_usu_deID11 + Key
                        texto = "Introduzca su ID:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = id_usu_deID11
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)

                End Select

            ' Password check for clock-in. It mirrors "0,1,2,2" except that a match sets
            ' "0,2,2,2,si" and B goes back to "0,2,2,1".
            Case "0,2,2,2"
                'MENU DE identificacion por PASSWORD 
                Select Case Key
                    Case "B"
                        id_usu_deID11 = ""
                        texto = "Introduzca su ID:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = id_usu_deID11
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,2,2,1")
                    Case "A"

                        If pass_usu_depass11 = pass_usu_term11 Then
                            num_menu_term_11 = "0,2,2,2,si"
                            CodeSearch11(id_usu_term11, nom_usu_term11)
                            ShowWelcome11(nom_usu_term11)

                        Else
                            texto = "Password Incorrecto"
                            Linea1 = KimLib01.StringLen20(texto)
                            texto = ""
                            texto = KimLib01.StringLen20(texto)
                            resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                            num_menu_term_11 = ("0")
                            Timer17.Enabled = True
                        End If

                    Case "F"
                        pass_usu_depass11 = ""
                        texto = "Introduzca Password:"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = pass_usu_depass11
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                    Case Else
                        pass_usu_depass11 = pass_usu_depass11 + Key
                        texto = "Introduzca Password:"
                        Linea1 = KimLib01.StringLen20(texto)
                        ' The same masking as the access path: one asterisk for each character in
                        ' pass_usu_depass11.
                        Dim asteriscos As String
                        For j11 As Integer = 1 To Len(pass_usu_depass11)
                            asteriscos = asteriscos & "*"
                        Next j11
                        texto = asteriscos
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                End Select

            ' Item 5 (exit): A and B both return to the main menu, C goes back to item 4, and D is
            ' ignored because this is the last item.
            Case "0,3"
                Select Case Key
                    Case "C"
                        texto = ">4.- Fichaje"
                        Linea1 = KimLib01.StringLen20(texto)
                        texto = "5.- Salir"
                        texto = KimLib01.StringLen20(texto)
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                        num_menu_term_11 = ("0,2")

                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"
                    Case "A"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"

                End Select

            ' In "0,4", F cancels like B instead of only clearing input, and both clear the typed
            ' password and re-enable Timer17.
            Case "0,4"
                Select Case Key
                    Case "B"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"
                        pass_usu_depass11 = ""
                    Case "A"

                        ' On a match the state becomes "0,1,2,si" and the typed password is
                        ' cleared. On a mismatch the error is shown, the state becomes "0,1,2,no",
                        ' tTOutFinMis is set to 11 and Timer17 is re-enabled. Neither result state
                        ' has a case in this switch.
                        If pass_usu_depass11 = pass_usu_term11 Then
                            num_menu_term_11 = "0,1,2,si"
                            pass_usu_depass11 = ""
                        Else
                            texto = "Password Incorrecto"
                            Linea1 = KimLib01.StringLen20(texto)
                            texto = ""
                            texto = KimLib01.StringLen20(texto)
                            resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)
                            num_menu_term_11 = ("0,1,2,no")
                            pass_usu_depass11 = ""
                            tTOutFinMis = 11
                            Timer17.Enabled = True
                        End If

                    Case "F"
                        Timer17.Enabled = True
                        num_menu_term_11 = "0"
                        pass_usu_depass11 = ""

                    Case Else
                        pass_usu_depass11 = pass_usu_depass11 + Key
                        texto = "Introduzca Password:"
                        Linea1 = KimLib01.StringLen20(texto)
                        ' One asterisk is drawn per typed character, as in the other password
                        ' states, so the typed digits never appear on the display.
                        Dim asteriscos As String
                        For j11 As Integer = 1 To Len(pass_usu_depass11)
                            asteriscos = asteriscos & "*"
                        Next j11
                        texto = asteriscos
                        resultado = KBIOMAXctl11.WriteDisplay(Linea1 + texto)

                End Select
            ' Keys in unlisted states are ignored, and Timer17, stopped at the top, stays off in
            ' this case.
            Case Else
        End Select

    End Sub

End Class
