' Runs the keypad menu of terminal 6's reader control: each key press is handled by one event
' method that moves a text state machine whose current position is the string num_menu_term_6, a
' comma-separated path such as "0,2,1". Every press resets timeout_t6 and stops Timer12. A first
' block may redirect an idle terminal into DNI, ID or fingerprint entry. A second Select then acts
' on the current state, writing two lines to the reader display and choosing the next state. Typed
' ID, DNI and password digits build up in shared form fields that the lookup, identification and
' recording methods read or change. Interactions end by setting state "0" and turning Timer12 back
' on.
Imports System.Net.Mail
Imports System.Net.Sockets
Imports System.Timers
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Diagnostics.EventLog
Imports System.Web.HttpUtility
Imports NITGEN.SDK.NBioBSP
Imports System.Management
Imports KNetNamespace
Imports System.Web

Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region "Lector Huella Controles"

    ''' <summary>
    ''' Runs on the control's OnKey event with the pressed key as a one-character string. The first
    ''' block and the second Select both see the same key, so one press can change state and then be
    ''' acted on in the new state. For example, with tt6.Text "1" in state "0", key "5" switches to
    ''' ID entry "0,1,2,1", and the second Select then appends "5" to id_usu_deID6. The D, C and
    ''' not-allowed branches return early, so their key is not processed a second time.
    ''' </summary>
    Private Sub KBIOMAXctl6_OnKey(ByVal Key As String) Handles KBIOMAXctl6.OnKey
        timeout_t6 = 0   ' comprobar si el usuario no hace nada
        ' Timer12 stays off while the user is typing. Every branch that ends an interaction
        ' switches it back on, and most of them also set state "0".
        Me.Timer12.Enabled = False
        w6 = 0
        Dim texto11 As String
        Dim texto12 As String
        ' The four excluded states are the ID, password and DNI entry screens, so keys there keep
        ' going to the second Select. In every other state, while tt6.Text is "1", this block
        ' takes the key first.
        If tt6.Text = "1" And num_menu_term_6 <> "0,4" And num_menu_term_6 <> "0,1,2,1" And num_menu_term_6 <> "0,1,2,2" And num_menu_term_6 <> "DNI_1" Then
            Select Case Key

                Case "D"
                    ' boton D - DNI
                    If My.Settings.permitir_dni = "1" Then

                        texto11 = KimLib01.StringLen20("Introduzca su DNI")

                        texto12 = ""
                        ' These quick-entry paths set the door to the terminal's own number, 6.
                        ' The menu path through "0,1,1" lets the user pick a door digit instead.
                        puerta6 = 6
                        ' Both DNI buffers are emptied so the digits typed next start a fresh
                        ' number. cod_acc_term_6 is the buffer that state DNI_1 appends to.
                        DNI_usu_deID6 = ""
                        cod_acc_term_6 = ""
                        Dim Err4 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        ' When the second Select sees DNI_1 with this same "D", it reaches Exit
                        ' Select, so the letter itself is not added to the DNI.
                        num_menu_term_6 = "DNI_1"

                    Else

                        texto11 = KimLib01.StringLen20("    SISTEMA DNI     ")
                        texto12 = KimLib01.StringLen20("    NO PERMITIDO    ")

                        Dim Err4 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        ' Exit Sub skips the second Select, so this key has no further effect
                        ' after the message is shown.
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"
                        cod_acc_term_6 = ""
                        Exit Sub

                    End If
                ' C starts identification right away under state "0,1,2". Exit Sub ends the
                ' handling, so the key is not processed again.
                Case "C"          ' boton C - ID

                    num_menu_term_6 = "0,1,2"
                    puerta6 = 6
                    iniciar_identificacion_term6(6)

                    Exit Sub

                ' Any other key opens ID entry without returning. The second Select then handles
                ' the same key in "0,1,2,1": a digit becomes the first character of the ID, B goes
                ' back to the door-options screen, F clears the buffer and A runs the lookup on
                ' whatever has been typed.
                Case Else
                    texto11 = KimLib01.StringLen20("Introduzca su ID:")

                    texto12 = ""
                    puerta6 = 6
                    id_usu_deID6 = ""
                    Dim Err43 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                    num_menu_term_6 = "0,1,2,1"

            End Select

        End If


        ' Main dispatch on the state reached so far, which may already have been changed by the
        ' block above.
        Select Case num_menu_term_6


            ' DNI entry. Digits build up in cod_acc_term_6, A submits, B cancels, and C to F are
            ' ignored.
            Case "DNI_1"

                Select Case Key

                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"
                        cod_acc_term_6 = ""


                    Case "A"
                        ' Pressing A with nothing typed is treated as a cancel and returns to
                        ' idle.
                        If cod_acc_term_6 = "" Then
                            Me.Timer12.Enabled = True
                            num_menu_term_6 = "0"
                            cod_acc_term_6 = ""
                        Else
                            ' The state is changed before the call, so any state that
                            ' UserIdentify_DNI6 sets takes precedence over "0,1,2".
                            num_menu_term_6 = "0,1,2"   ' confirma fichaje
                            UserIdentify_DNI6(cod_acc_term_6)
                        End If

                    ' The letters F, E, D and C are caught here so that they never reach Case Else
                    ' and get added to the DNI.
                    Case "F"
                        Exit Select

                    Case "E"
                        Exit Select

                    Case "D"
                        Exit Select

                    Case "C"
                        Exit Select


                    Case Else
                        ' The DNI is shown unmasked on the second line. Pressing 1, 2 and 3 shows
                        ' "123".
                        cod_acc_term_6 = cod_acc_term_6 & Key
                        texto11 = KimLib01.StringLen20("Introduzca su DNI")

                        texto12 = cod_acc_term_6
                        Dim Err43 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))

                End Select

            ' Idle state. Each key first empties the ID and password buffers, so every entry that
            ' starts from idle begins with nothing typed.
            Case "0"
                id_usu_deID6 = ""
                pass_usu_depass6 = ""
                Select Case Key
                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"

                    Case "A"
                        ' A from idle is a shortcut to fingerprint clock-in. It sets the same
                        ' state that the "4.1.- Por Huella" menu entry leads to.
                        num_menu_term_6 = "0,2,1"
                        iniciar_identificacion_term6(6)

                    ' C from idle is a shortcut to the door-number prompt of the Acceso option.
                    Case "C"
                        texto11 = KimLib01.StringLen20("3.1.- Puerta Numero?")
                        texto12 = KimLib01.StringLen20("")
                        Dim Err44 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,1,1"

                    Case Else 'se copia la inicial
                        texto11 = KimLib01.StringLen20(">1.- Incidencia")
                        texto12 = KimLib01.StringLen20("2.- Incidencia Temporizada")

                        Dim Err44 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,0"


                End Select

            ' The main menu has five items shown two at a time with ">" marking the selected one.
            ' The states "0,0", "0,0b", "0,1", "0,2" and "0,3" are items 1 to 5. In each, C moves
            ' up, D moves down, A selects and B goes back to idle.
            Case "0,0"
                Select Case Key

                    ' Item 1 is the top of the menu, so C only redraws the same page.
                    Case "C"
                        texto11 = KimLib01.StringLen20(">1.- Incidencia")

                        texto12 = KimLib01.StringLen20("2.- Incidencia Temporizada")
                        Dim Err5 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,0"

                    Case "D"
                        texto11 = KimLib01.StringLen20(">2.- Incidencia Temporizada")

                        texto12 = KimLib01.StringLen20("3.- Acceso")
                        Dim Err6 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,0b"

                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"

                    Case "A"
                        texto11 = KimLib01.StringLen20("1.1.- N. Incidencia?")
                        texto12 = KimLib01.StringLen20("")
                        Dim Err7 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,0,1"

                End Select

            ' Waits for the incident number. Only one key is kept, so the number is a single key
            ' long, and A, C and F are ignored.
            Case "0,0,1"
                Select Case Key


                    Case "B"
                        texto11 = KimLib01.StringLen20(">1.- Incidencia")

                        texto12 = KimLib01.StringLen20("2.- Incidencia Temporizada")
                        Dim Err9 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,0"

                    Case "A"

                    Case "C"

                    Case "F"

                    Case Else
                        texto11 = KimLib01.StringLen20("Incidencia N. " + Key)

                        texto12 = KimLib01.StringLen20("Ponga huella o Tarjeta")
                        ' inci_term6 keeps the key exactly as typed. The state then waits for
                        ' identification in "0,0,2".
                        inci_term6 = Key
                        Dim Err10 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,0,2"

                End Select
            ' A starts identification but leaves the state at "0,0,2". This handler never sets
            ' "0,0,2,1" itself.
            Case "0,0,2"

                Select Case Key

                    Case "A"
                        iniciar_identificacion_term6(6)
                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"
                End Select

            ' Confirmation after identification. A records the movement for the identified user,
            ' with Int turning the stored user id into a whole number.
            Case "0,0,2,1"
                Select Case Key
                    Case "A"

                        anotar_fichaje6(Int(id_usu_term6))   ' anota los datos en la tabla "movimientos"
                        ' The welcome screen is shown only while seg_fich6 is "1". Resetting it to
                        ' "0" means a second A will not show it again unless the flag is set to
                        ' "1" again.
                        If seg_fich6 = "1" Then
                            ' This is the same confirmation state that the password clock-in path
                            ' reaches.
                            num_menu_term_6 = "0,2,2,2,si"
                            ' el nombre se muestra y se confirma, se anota el fichaje
                            CodeSearch6(id_usu_term6, nom_usu_term6)
                            ShowWelcome6(nom_usu_term6)
                            seg_fich6 = "0"
                        Else
                        End If
                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"
                End Select

            ' Item 2, timed incident. It uses the same navigation keys as the other menu pages.
            Case "0,0b"
                Select Case Key

                    Case "C"
                        texto11 = KimLib01.StringLen20(">1.- Incidencia")

                        texto12 = KimLib01.StringLen20("2.- Incidencia Temporizada")
                        Dim Err11 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,0"

                    Case "D"
                        texto11 = KimLib01.StringLen20(">3.- Acceso")

                        texto12 = KimLib01.StringLen20("4.- Fichaje")
                        Dim Err12 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,1"

                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"


                    Case "A"

                        texto11 = KimLib01.StringLen20("2.1.- N. Incidencia T?")
                        texto12 = KimLib01.StringLen20("")
                        Dim Err13 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,0b,1"

                End Select

            ' Waits for the timed incident number, one key long, just as "0,0,1" does for ordinary
            ' incidents.
            Case "0,0b,1"
                Select Case Key


                    Case "B"
                        texto11 = KimLib01.StringLen20(">2.- Incidencia Temporizada")

                        texto12 = KimLib01.StringLen20("3.- Acceso")
                        Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,0b"

                    ' The other letter keys are ignored; a digit is the timed incident number.
                    Case "A", "C", "D", "E", "F"
                    Case Else
                        texto11 = KimLib01.StringLen20("Incidencia T. N. " + Key)

                        texto12 = KimLib01.StringLen20("Ponga huella o Tarjeta")
                        ' Ordinary and timed incidents share inci_term6. The only difference
                        ' between them here is the state path, "0,0,..." or "0,0b,...".
                        inci_term6 = Key
                        Dim Err15 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,0b,2"

                End Select
            Case "0,0b,2"

                Select Case Key

                    Case "A"
                        iniciar_identificacion_term6(6)
                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"
                End Select

            ' Like "0,0,2,1", except that A only records the movement and does not check seg_fich6
            ' or show a welcome.
            Case "0,0b,2,1"
                Select Case Key
                    Case "A"

                        anotar_fichaje6(Int(id_usu_term6))
                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"
                End Select


            ' Item 3, Acceso. A asks for the door number.
            Case "0,1"
                Select Case Key

                    Case "C"
                        texto11 = KimLib01.StringLen20(">2.- Incidencia Temporizada")

                        texto12 = KimLib01.StringLen20("3.- Acceso")
                        Dim Err17 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,0b"

                    Case "D"
                        texto11 = KimLib01.StringLen20(">4.- Fichaje")

                        texto12 = KimLib01.StringLen20("5.- Salir")
                        Dim Err18 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,2"

                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"


                    Case "A"
                        texto11 = KimLib01.StringLen20("3.1.- Puerta Numero?")
                        texto12 = KimLib01.StringLen20("")
                        Dim Err1 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,1,1"
                End Select

            ' A single key is the door number. A, C, D, E and F are ignored.
            Case "0,1,1"   ' escogemos la puerta para 3 opciones pero para incidencias no cortas
                Select Case Key
                    Case "B"
                        texto11 = KimLib01.StringLen20(">3.- Acceso")

                        texto12 = KimLib01.StringLen20("4.- Fichaje")
                        Dim Err3 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,1"

                    Case "A"


                    Case "C"

                    Case "F"
                    Case "D", "E"
                    Case Else

                        ' Int(Key) turns the digit into the door. Pressing "4" sets puerta6 to 4
                        ' and shows "Puerta N.4 Escoja:".
                        puerta6 = Int(Key)
                        texto11 = KimLib01.StringLen20("Puerta N." + Key + " Escoja:")
                        texto12 = KimLib01.StringLen20("1.Hue 2.Cod 3.Tarj")

                        Dim Err6 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,1,2"


                End Select
            ' Chooses how to identify at the chosen door. Keys 1 and A start fingerprint
            ' identification, and 2 opens ID entry.
            Case "0,1,2"
                Select Case Key

                    Case "B"
                        texto11 = KimLib01.StringLen20("3.1.- Numero de Puerta?")
                        texto12 = KimLib01.StringLen20("")
                        Dim Err13 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,1,1"

                    Case "1"


                        iniciar_identificacion_term6(6)

                    ' Key 3 only changes the prompt. The state stays "0,1,2", so the next key is
                    ' still read as a method choice.
                    Case "3"
                        texto11 = KimLib01.StringLen20("Pase su tarjeta:")
                        texto12 = ""
                        Dim Err74 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))

                    Case "2"
                        texto11 = KimLib01.StringLen20("Introduzca su ID:")
                        texto12 = ""
                        Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,1,2,1"


                    Case "A"
                        iniciar_identificacion_term6(6)

                End Select

            ' ID entry for door access. Digits build up, F clears, A looks the ID up and B goes
            ' back to the method choice.
            Case "0,1,2,1"
                Select Case Key
                    Case "B"
                        ' The door-options screen is redrawn with the door number stored in
                        ' puerta6.
                        texto11 = KimLib01.StringLen20("Puerta N." + puerta6 + " Escoja:")
                        texto12 = KimLib01.StringLen20("1.Hue 2.Cod 3.Tarj")
                        Dim Err19 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,1,2"

                    Case "A"

                        ' The check below treats a state of "0" after this call as a failed lookup
                        ' and stays silent. Any other state moves on to password entry with an
                        ' empty buffer.
                        obtener_Datos_usuario_por_password6(id_usu_deID6)

                        If num_menu_term_6 <> "0" Then
                            num_menu_term_6 = "0,1,2,2"
                            pass_usu_depass6 = ""
                            texto11 = KimLib01.StringLen20("Introduzca Password:")
                            texto12 = pass_usu_depass6
                            Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        Else

                        End If

                    ' F clears the whole ID and keeps the state, so the user can type it again.
                    Case "F"

                        id_usu_deID6 = ""

                        texto11 = KimLib01.StringLen20("Introduzca su ID:")
                        texto12 = id_usu_deID6
                        Dim Err414 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))

                    Case Else

                        ' Each key is added to the end of the text. Pressing 1 and then 2 gives
                        ' "12".
                        id_usu_deID6 = id_usu_deID6 & Key
                        texto11 = KimLib01.StringLen20("Introduzca su ID:")
                        texto12 = id_usu_deID6
                        Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                End Select
            ' Password entry for door access. A compares the typed text with pass_usu_term6, and B
            ' goes back to ID entry with the ID cleared.
            Case "0,1,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID6 = ""

                        texto11 = KimLib01.StringLen20("Introduzca su ID:")
                        texto12 = id_usu_deID6
                        Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,1,2,1"

                    Case "A"

                        ' The check is a plain text equality. A match moves to the "si" state and
                        ' shows the user's name. A mismatch shows the error, goes back to idle and
                        ' restarts Timer12.
                        If pass_usu_depass6 = pass_usu_term6 Then
                            num_menu_term_6 = "0,1,2,2,si"
                            ' el nombre se muestra y se confirma, se anota el fichaje
                            CodeSearch6(id_usu_term6, nom_usu_term6)
                            ShowWelcome6(nom_usu_term6)

                        Else
                            texto11 = KimLib01.StringLen20("Password Incorrecto")
                            texto12 = KimLib01.StringLen20("")
                            Dim Err5 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                            num_menu_term_6 = "0"
                            Me.Timer12.Enabled = True
                        End If
                    Case "F"
                        pass_usu_depass6 = ""
                        texto11 = KimLib01.StringLen20("Introduzca Password:")
                        texto12 = pass_usu_depass6
                        Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                    Case Else
                        ' The typed password builds up as text, while the display shows only
                        ' masking characters.
                        pass_usu_depass6 = pass_usu_depass6 & Key
                        texto11 = KimLib01.StringLen20("Introduzca Password:")
                        ' escondido4 starts as Nothing, which & treats as an empty string, and it
                        ' gets one "*" per character typed. A password of "123" shows as "***".
                        Dim long4 As Integer = Len(pass_usu_depass6)
                        Dim escondido4 As String
                        For i = 1 To long4
                            escondido4 = escondido4 & "*"
                        Next i
                        texto12 = escondido4
                        Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                End Select

            ' Item 4, Fichaje. A opens the choice between fingerprint and password.
            Case "0,2"
                Select Case Key

                    Case "C"
                        texto11 = KimLib01.StringLen20(">3.- Acceso")

                        texto12 = KimLib01.StringLen20("4.- Fichaje")
                        Dim Err3 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,1"
                    ' D moves to item 5, Salir, which is the last one. Pressing D again from there
                    ' does nothing.
                    Case "D"
                        texto11 = KimLib01.StringLen20("4.- Fichaje")

                        texto12 = KimLib01.StringLen20(">5.- Salir")
                        Dim Err4 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,3"

                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"
                    Case "A"
                        texto11 = KimLib01.StringLen20(">4.1.- Por Huella")
                        texto12 = KimLib01.StringLen20("4.2.- Por Password")
                        Dim Err4 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,2,1"

                End Select
            ' Fingerprint option is selected. A starts identification, and since there is no C
            ' case, C does nothing at the top of this submenu.
            Case "0,2,1"
                Select Case Key

                    Case "D"
                        texto11 = KimLib01.StringLen20("4.1.- Por Huella")
                        texto12 = KimLib01.StringLen20(">4.2.- Por Password")
                        Dim Err1 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,2,2"

                    Case "B"
                        texto11 = KimLib01.StringLen20(">4.- Fichaje")

                        texto12 = KimLib01.StringLen20("5.- Salir")
                        Dim Err4 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,2"


                    Case "A"
                        iniciar_identificacion_term6(6)
                End Select


            ' Password option is selected. A asks for the user ID.
            Case "0,2,2"
                Select Case Key
                    Case "C"
                        texto11 = KimLib01.StringLen20(">4.1.- Por Huella")
                        texto12 = KimLib01.StringLen20("4.2.- Por Password")
                        Dim Err4 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,2,1"


                    Case "B"
                        texto11 = KimLib01.StringLen20(">4.- Fichaje")

                        texto12 = KimLib01.StringLen20("5.- Salir")
                        Dim Err4 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,2"


                    Case "A"
                        texto11 = KimLib01.StringLen20("Introduzca su ID:")

                        texto12 = ""
                        Dim Err7 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,2,2,1"

                End Select

            ' ID entry for password clock-in. It works like "0,1,2,1", but B goes back to the
            ' fingerprint-or-password submenu.
            Case "0,2,2,1"
                Select Case Key
                    Case "B"
                        texto11 = KimLib01.StringLen20("4.1.- Por Huella")
                        texto12 = KimLib01.StringLen20(">4.2.- Por Password")
                        Dim Err8 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,2,2"


                    Case "A"
                        ' A state of "0" after the lookup means the ID was not accepted, and the
                        ' screen is left as it is.
                        obtener_Datos_usuario_por_password6(id_usu_deID6)
                        If num_menu_term_6 <> "0" Then
                            num_menu_term_6 = "0,2,2,2"
                            pass_usu_depass6 = ""
                            texto11 = KimLib01.StringLen20("Introduzca Password:")
                            texto12 = pass_usu_depass6
                            Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        Else

                        End If

                    Case "F"
                        id_usu_deID6 = ""

                        texto11 = KimLib01.StringLen20("Introduzca su ID:")
                        texto12 = id_usu_deID6
                        Dim Err41 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))

                    Case Else

                        id_usu_deID6 = id_usu_deID6 & Key
                        texto11 = KimLib01.StringLen20("Introduzca su ID:")
                        texto12 = id_usu_deID6
                        Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                End Select

            ' Password entry for clock-in. It works like "0,1,2,2", but a match leads to
            ' "0,2,2,2,si".
            Case "0,2,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID6 = ""

                        texto11 = KimLib01.StringLen20("Introduzca su ID:")
                        texto12 = id_usu_deID6
                        Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,2,2,1"

                    Case "A"

                        If pass_usu_depass6 = pass_usu_term6 Then
                            num_menu_term_6 = "0,2,2,2,si"
                            ' el nombre se muestra y se confirma, se anota el fichaje
                            CodeSearch6(id_usu_term6, nom_usu_term6)
                            ShowWelcome6(nom_usu_term6)

                        Else
                            texto11 = KimLib01.StringLen20("Password Incorrecto")
                            texto12 = KimLib01.StringLen20("")
                            Dim Err5 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                            num_menu_term_6 = "0"
                            Me.Timer12.Enabled = True
                        End If
                    Case "F"
                        pass_usu_depass6 = ""
                        texto11 = KimLib01.StringLen20("Introduzca Password:")
                        texto12 = pass_usu_depass6
                        Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                    Case Else
                        ' Masked the same way as the other password screens: each typed character
                        ' adds one "*".
                        pass_usu_depass6 = pass_usu_depass6 & Key
                        texto11 = KimLib01.StringLen20("Introduzca Password:")
                        Dim long4 As Integer = Len(pass_usu_depass6)
                        Dim escondido4 As String
                        For i = 1 To long4
                            escondido4 = escondido4 & "*"
                        Next i
                        texto12 = escondido4
                        Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                End Select


            ' Item 5, Salir. Both A and B return to idle and re-enable Timer12.
            Case "0,3"
                Select Case Key

                    Case "C"

                        texto11 = KimLib01.StringLen20(">4.- Fichaje")

                        texto12 = KimLib01.StringLen20("5.- Salir")
                        Dim Err4 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                        num_menu_term_6 = "0,2"
                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"
                    Case "A"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"

                End Select
            ' This password prompt is never entered from this handler. It is excluded from the
            ' first block, so keys keep arriving here while tt6.Text is "1".
            Case "0,4"

                Select Case Key
                    Case "B"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"
                        pass_usu_depass6 = ""
                    Case "A"

                        ' A match sets "0,1,2,si" and clears the buffer. A mismatch sets
                        ' "0,1,2,no" rather than "0", stores 10 in tTOutFinMis and restarts
                        ' Timer12.
                        If pass_usu_depass6 = pass_usu_term6 Then
                            num_menu_term_6 = "0,1,2,si"
                            pass_usu_depass6 = ""
                        Else
                            texto11 = KimLib01.StringLen20("Password Incorrecto")
                            texto12 = KimLib01.StringLen20("")
                            Dim Err5 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                            num_menu_term_6 = "0,1,2,no"
                            pass_usu_depass6 = ""
                            tTOutFinMis = 10
                            Me.Timer12.Enabled = True
                        End If

                    ' Unlike the other password screens, F here cancels completely and returns to
                    ' idle instead of only clearing what was typed.
                    Case "F"
                        Me.Timer12.Enabled = True
                        num_menu_term_6 = "0"
                        pass_usu_depass6 = ""

                    Case Else

                        pass_usu_depass6 = pass_usu_depass6 & Key
                        texto11 = KimLib01.StringLen20("Introduzca Password:")
                        Dim long4 As Integer = Len(pass_usu_depass6)
                        Dim escondido4 As String
                        For i = 1 To long4
                            escondido4 = escondido4 & "*"
                        Next i
                        texto12 = escondido4

                        Dim Err14 As Byte = KBIOMAXctl6.WriteDisplay((texto11 & texto12))
                End Select

            ' States not listed here, such as the "...,si" and "...,no" results, ignore keys. The
            ' press has still reset timeout_t6 and turned Timer12 off at the top of the method.
            Case Else

        End Select


    End Sub
#End Region
End Class
