' Drives terminal 3's keypad as a menu state machine. Each press raised by KBIOMAXctl3.OnKey is
' read according to the string num_menu_term_3, redraws the two-line display through WriteDisplay
' and moves the state along the menu path. Every press is a separate event, so all progress
' between presses is kept in form fields shared with the rest of form1: the typed ID, password and
' DNI buffers, the door puerta3 and the incident inci_term3. A finished path hands off to one of
' four calls: iniciar_identificacion_term3 for fingerprints, obtener_Datos_usuario_por_password3
' followed by a password comparison, UserIdentify_DNI3 for DNI access, or anotar_fichaje3 to
' record. Paths that end or give up return to menu "0" and switch Timer4 back on, which each press
' switches off on entry.
Imports kimgFPLib01101211
Imports NITGEN.SDK.NBioBSP
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports System.Media
Imports System.Data.SqlClient
Imports System.Management
Imports System.IO.Ports

Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region "Comprobar huella"

    ''' <summary>
    ''' Key is compared against single characters throughout. The handler keeps no local state
    ''' between presses, and every decision comes from num_menu_term_3 plus the buffers built up by
    ''' earlier presses.
    ''' </summary>
    Private Sub KBIOMAXctl3_OnKey(ByVal Key As String) Handles KBIOMAXctl3.OnKey
        ' timeout_t3 is zeroed on every press, whatever the current state, before any branch runs.
        timeout_t3 = 0

        ' Timer4 stays off while a flow is in progress. Each branch that returns to menu "0"
        ' switches it back on, as do the wrong-password branch of state "0,4" and the DNI refusal.
        Timer4.Enabled = False
        w3 = 0
        'para que en ningun caso me salga el desiplay en INACTIVO tengo que dejar en cero el timer que lo controla
        'pero la variable contadora tiene que estar en cero para que vuelva a salir el mensaje

        Dim resultado As Byte
        ' Linea1 and Linea2 are the two display lines. Every redraw sends them concatenated in one
        ' WriteDisplay call, and resultado just receives that call's return value.
        Dim Linea1 As String
        Dim Linea2 As String
        Dim LCD_Line1 As String

        'SI SE ENCUENTRA EN MENU PPAL Y DETECTA LA PULSACION DE TECLAS
        If tt3.Text = "1" And num_menu_term_3 <> "0,4" And num_menu_term_3 <> "0,1,2,1" And num_menu_term_3 <> "0,1,2,2" And num_menu_term_3 <> "DNI_1" Then
            ' Pasamos a decidir para lanzar la siguiente acción. 

            Select Case Key

                ' While tt3 shows "1", a press in any other state starts a flow directly: D opens
                ' DNI entry, C opens ID entry and any other key starts fingerprint identification.
                ' The four states excluded by the guard are text-entry states, so characters typed
                ' there skip this block and reach the entry logic below.
                Case "D"

                    ' permitir_dni is compared as the string "1". Any other setting value shows
                    ' the refusal, returns to "0" and leaves the handler at once.
                    If My.Settings.permitir_dni = "1" Then
                        'se comprueba si se permite el acceso sin huella, sino... no pasa NADA.
                        'paso el dni
                        LCD_Line1 = "Introduzca su DNI"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = ""
                        ' All three quick-start branches set puerta3 to 3, so these flows carry
                        ' that value instead of a door number typed in state "0,1,1".
                        puerta3 = 3
                        'esto sirve para que no aparezcan datos de anteriores intentos
                        DNI_usu_deID3 = ""
                        cod_acc_term_3 = ""
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        ' There is no Exit Sub here, so execution falls into the state Select
                        ' below with the same Key "D". State "DNI_1" has an empty Case "D", and
                        ' that is what keeps this opening press out of the DNI.
                        num_menu_term_3 = "DNI_1"
                    Else
                        LCD_Line1 = "    SISTEMA DNI     "
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "    NO PERMITIDO    "
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                        cod_acc_term_3 = ""
                        Exit Sub
                    End If
                ' This branch also falls through. The new state "0,1,2,1" has an empty Case "C",
                ' so the opening C is not appended to the ID.
                Case "C"
                    'paso por codigo del usuario
                    LCD_Line1 = "Introduzca su ID:"
                    Linea1 = StringLen20(LCD_Line1)
                    Linea2 = ""
                    puerta3 = 3
                    id_usu_deID3 = ""
                    resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                    num_menu_term_3 = "0,1,2,1"
                ' The state is set to "0,1,2" before identification starts. Exit Sub is needed
                ' because otherwise the same Key would be handled again in that state, where "1"
                ' or "A" would start identification a second time and "2" or "3" would switch the
                ' prompt.
                Case Else
                    'paso por huella
                    num_menu_term_3 = "0,1,2"
                    puerta3 = 3
                    Call iniciar_identificacion_term3(3)
                    Exit Sub
            End Select
        End If

        ' Second stage: the state string picks the screen being shown, and Key is read for that
        ' screen. States mirror the menu path, e.g. "0,2,2,1" is item 4, sub-option 2, ID entry.
        ' In menu and entry states, A confirms and B steps back or cancels; C and D move the
        ' cursor up and down, and F clears the buffer being typed.
        Select Case num_menu_term_3
            'Entra por dni
            Case "DNI_1"

                Select Case Key
                    Case "B"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                        cod_acc_term_3 = ""
                    ' A blank DNI confirmed with A just returns to menu "0". A non-empty one sets
                    ' the state to "0,1,2" before UserIdentify_DNI3 runs, so that call starts from
                    ' that state and may replace it.
                    Case "A"
                        'comprobamos que no este en blanco y si lo esta pasamos a menu principal
                        If cod_acc_term_3 = "" Then
                            Timer4.Enabled = True
                            num_menu_term_3 = "0"
                            cod_acc_term_3 = ""
                            Exit Sub
                        End If
                        'anotamos el acceso por dni
                        num_menu_term_3 = "0,1,2"
                        UserIdentify_DNI3(cod_acc_term_3)

                    ' F, E, D and C add nothing to the DNI; every other key is appended.
                    Case "F"
                    Case "E"
                    Case "D"
                    Case "C"
                    Case Else
                        ' The DNI is echoed in clear and is not passed through StringLen20. After
                        ' pressing 1, 2, 3, the display gets the prompt line followed by "123".
                        cod_acc_term_3 = cod_acc_term_3 & Key
                        LCD_Line1 = "Introduzca su DNI"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = cod_acc_term_3
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                End Select

                'Menu principal
            Case "0"

                'inici numero de codigo de usuario y secuencia de acceso..
                id_usu_deID3 = ""
                ' These clears run for every key pressed in state "0", B included, so later ID and
                ' password entries always start from empty buffers.
                pass_usu_depass3 = ""

                ' B stays in "0" and restarts Timer4. A is a shortcut straight into fingerprint
                ' clock-in (sub-state "0,2,1"), and C jumps to the door prompt. Any other key
                ' opens the menu list at item 1.
                Select Case Key
                    Case "B"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                    Case "A"
                        num_menu_term_3 = "0,2,1"
                        Call iniciar_identificacion_term3(3)
                    Case "C"
                        LCD_Line1 = "3.1.- Puerta Numero?"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = ""
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,1,1"
                    Case Else
                        LCD_Line1 = ">1.- Incidencia"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,0"
                End Select

                'Menu principal / incidencias no tempo..
            Case "0,0"

                ' Menu pages show two items, with ">" marking the selected one. State "0,0" is
                ' item 1, "0,0b" item 2, "0,1" item 3, "0,2" item 4 and "0,3" item 5. C on item 1
                ' just redraws the same page.
                Select Case Key
                    'valores de UP & DOWN
                    Case "C"
                        LCD_Line1 = ">1.- Incidencia"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,0"
                    Case "D"
                        LCD_Line1 = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "3.- Acceso"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,0b"

                    Case "B"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                    ' A on item 1 asks for the incident number.
                    Case "A"
                        LCD_Line1 = "1.1.- N. Incidencia?"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = ""
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,0,1"

                End Select

                'Menu principal / incidencias no tempo.. escriiendo el numero de la incidencia
            Case "0,0,1"

                ' The incident number is a single keystroke. The first key not caught above is
                ' stored in inci_term3 and the state moves on, so pressing 5 shows "Incidencia N.
                ' 5" and the next press is handled in "0,0,2".
                Select Case Key
                    Case "B"
                        LCD_Line1 = ">1.- Incidencia"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,0"
                    Case "A", "C", "F"
                    Case Else
                        LCD_Line1 = "Incidencia N. " & Key
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(LCD_Line1)
                        inci_term3 = Key

                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_3 = "0,0,2"

                End Select

                'Menu principal / incidencias no tempo.. escriiendo el numero de la incidencia
            Case "0,0,2"

                ' A starts identification. Nothing here clears inci_term3, so the chosen incident
                ' stays set while identification runs.
                Select Case Key
                    Case "A"
                        Call iniciar_identificacion_term3(3)
                    Case "B"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"

                End Select
                'Menu principal / incidencias no tempo.. escriiendo el numero de la incidencia con usuario OK
            Case "0,0,2,1"

                ' A records through anotar_fichaje3, which needs id_usu_term3 to hold a number
                ' because Int converts it first. seg_fich3 is read right after that call: only "1"
                ' leads to the welcome screen.
                Select Case Key
                    Case "A"

                        'anoto incidencia
                        Call anotar_fichaje3(Int(id_usu_term3))
                        If seg_fich3 = "1" Then
                            ' The state becomes "0,2,2,2,si" before CodeSearch3 and ShowWelcome3
                            ' run, the same end state the password clock-in path reaches.
                            num_menu_term_3 = "0,2,2,2,si"
                            'escribo el mensaje de incidencia
                            Call CodeSearch3(id_usu_term3, nom_usu_term3)

                            Call ShowWelcome3(nom_usu_term3)
                            ' Resetting the flag stops a later record from reusing this "1".
                            seg_fich3 = "0"
                        Else
                        End If

                    Case "B"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                End Select


                'Menu principal / incidencias temporizadas..
            Case "0,0b"

                ' Item 2 page: C goes back to the item 1 page, D pages on to item 3, and A asks
                ' for the timed incident number.
                Select Case Key
                    'valores de UP & DOWN
                    Case "C"
                        LCD_Line1 = ">1.- Incidencia"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,0"
                    Case "D"
                        LCD_Line1 = ">3.- Acceso"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "4.- Fichaje"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,1"

                    Case "B"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                    Case "A"
                        LCD_Line1 = "2.1.- N. Incidencia T?"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = ""
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,0b,1"

                End Select

                'Menu principal / incidencias temporizadas escribiendo el numero de la incidencia
            Case "0,0b,1"

                Select Case Key
                    ' B returns to the item 2 page, not to menu "0".
                    Case "B"
                        LCD_Line1 = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "3.- Acceso"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,0b"
                    ' The other letter keys are ignored; a digit is the timed incident number.
                    Case "A", "C", "D", "E", "F"
                    Case Else
                        LCD_Line1 = "Incidencia T. N. " & Key
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(LCD_Line1)
                        inci_term3 = Key

                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                        ' The next press is handled in "0,0b,2", where A starts identification and
                        ' B cancels.
                        num_menu_term_3 = "0,0b,2"

                End Select
                'Menu principal / incidencias temporizadas..
            Case "0,0b,2"

                Select Case Key
                    Case "A"
                        Call iniciar_identificacion_term3(3)
                    Case "B"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                End Select

                'Menu principal / incidencias temporizadas..
            Case "0,0b,2,1"

                ' Unlike the untimed path, A here records without reading seg_fich3 and leaves the
                ' state unchanged, so a further A calls anotar_fichaje3 again.
                Select Case Key
                    Case "A"

                        'anoto incidencia
                        Call anotar_fichaje3(Int(id_usu_term3))

                    Case "B"

                        Timer4.Enabled = True
                        num_menu_term_3 = "0"

                End Select

                'Menu principal
            Case "0,1"

                ' Item 3 page: C goes up to item 2, D down to item 4, and A asks for the door
                ' number.
                Select Case Key
                    Case "C"
                        LCD_Line1 = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "3.- Acceso"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,0b"
                    Case "D"
                        LCD_Line1 = ">4.- Fichaje"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "5.- Salir"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,2"

                    Case "B"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                    ' The same door prompt is also reached directly from menu "0" with C.
                    Case "A"
                        LCD_Line1 = "3.1.- Puerta Numero?"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = ""
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,1,1"

                End Select


                'Menu principal / acceso escribiendo el numero de puerta
            Case "0,1,1"

                ' The door is one keystroke: Int(Key) turns "7" into puerta3 = 7, and the display
                ' then offers 1 fingerprint, 2 ID code, 3 card. Letters A to F are caught first,
                ' so they never reach Int.
                Select Case Key
                    Case "B"
                        LCD_Line1 = ">3.- Acceso"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "4.- Fichaje"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,1"
                    Case "A", "C", "F", "D", "E"
                    Case Else
                        puerta3 = Int(Key)
                        'que ponga la huella para activar la puerta o presentar el codigo de la tarjeta
                        LCD_Line1 = "puerta N." & Key & " Escoja:"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_3 = "0,1,2"

                End Select

                'Menu principal / acceso escogiendo el modo de identificacion
            Case "0,1,2"

                ' "1" and "A" both start fingerprint identification, and "2" moves to ID entry.
                ' "3" only changes the prompt and leaves the state at "0,1,2"; nothing else in
                ' this handler reacts to a card.
                Select Case Key
                    Case "B"
                        'volvemos para atras
                        LCD_Line1 = "3.1.- Numero de Puerta?"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = ""
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,1,1"
                    Case "1"
                        'por huella
                        Call iniciar_identificacion_term3(3)
                    Case "3"
                        'por tarjeta
                        LCD_Line1 = "Pase su Tarjeta:"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = ""
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                    Case "2"
                        LCD_Line1 = "Introduzca su ID:"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = ""
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,1,2,1"
                    Case "A"
                        Call iniciar_identificacion_term3(3)
                End Select

            ' Keys build id_usu_deID3, shown in clear. On A the ID is looked up first, and
            ' num_menu_term_3 is then read again: a state of "0" is taken to mean the lookup ended
            ' the flow, and only otherwise is the password requested.
            Case "0,1,2,1" ' espera el codigo del usuario..

                Select Case Key

                    ' B returns to the method choice, rebuilding its prompt from puerta3.
                    Case "B"
                        LCD_Line1 = "Puerta N." & puerta3 & " Escoja:"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,1,2"

                    Case "A"
                        Call obtener_Datos_usuario_por_password3(id_usu_deID3)

                        If num_menu_term_3 <> "0" Then
                            num_menu_term_3 = "0,1,2,2"

                            ' The password buffer is emptied before the prompt so nothing typed
                            ' earlier counts toward the comparison.
                            pass_usu_depass3 = ""
                            LCD_Line1 = "Introduzca Password:"
                            Linea1 = StringLen20(LCD_Line1)
                            Linea2 = pass_usu_depass3
                            resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                        Else
                        End If

                    ' F clears the ID typed so far but keeps the state.
                    Case "F"

                        id_usu_deID3 = ""
                        LCD_Line1 = "Introduzca su ID:"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = id_usu_deID3
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        'valores de UP & DOWN
                    Case "D"
                    Case "C"
                    Case Else

                        id_usu_deID3 = id_usu_deID3 & Key

                        LCD_Line1 = "Introduzca su ID:"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = id_usu_deID3
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                End Select

            ' Keys are appended to pass_usu_depass3 and compared on A with pass_usu_term3. This
            ' handler never assigns pass_usu_term3, so the lookup in the previous state has to
            ' have run first.
            Case "0,1,2,2" ' espera el password del usuario..

                Select Case Key

                    ' B discards the typed ID and returns to ID entry, not to the method choice.
                    Case "B"
                        id_usu_deID3 = ""
                        LCD_Line1 = "Introduzca su ID:"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = id_usu_deID3
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,1,2,1"

                    Case "A"
                        'compruebo si existe y esta esribiendo el password, que corresponde
                        If pass_usu_depass3 = pass_usu_term3 Then
                            ' On a match the state becomes "0,1,2,2,si", which no Case in the
                            ' state Select below handles.
                            num_menu_term_3 = "0,1,2,2,si"
                            'escribo el mensaje de incidencia
                            Call CodeSearch3(id_usu_term3, nom_usu_term3)

                            Call ShowWelcome3(nom_usu_term3)

                        Else
                            ' On a mismatch the flow returns to menu "0". The typed password stays
                            ' in pass_usu_depass3 until the next press in state "0" clears it.
                            LCD_Line1 = "Password Incorrecto"
                            Linea1 = StringLen20(LCD_Line1)
                            LCD_Line1 = ""
                            Linea2 = StringLen20(LCD_Line1)
                            resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                            num_menu_term_3 = "0"
                            Timer4.Enabled = True
                            Exit Sub
                        End If

                    ' F clears the password typed so far but keeps the state.
                    Case "F"

                        pass_usu_depass3 = ""
                        LCD_Line1 = "Introduzca Password:"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = pass_usu_depass3
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        'valores de UP & DOWN
                    Case "D"
                    Case "C"
                    Case Else

                        pass_usu_depass3 = pass_usu_depass3 & Key

                        LCD_Line1 = "Introduzca Password:"
                        Linea1 = StringLen20(LCD_Line1)

                        ' The mask is rebuilt from the buffer length on each press. After typing
                        ' 1234, h is 4 and the second line reads "****". nuevotemp2 starts as
                        ' Nothing, which the & operator treats as an empty string.
                        Dim h As Integer = Len(pass_usu_depass3)
                        Dim j As Integer
                        Dim nuevotemp2 As String

                        For j = 1 To h Step 1
                            nuevotemp2 = nuevotemp2 & "*"
                        Next
                        Linea2 = nuevotemp2

                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                End Select

                'BAJADA
                'Menu principal
            Case "0,2"

                ' Item 4 page: C goes up to item 3, and D pages to the Salir item. A opens the 4.1
                ' fingerprint / 4.2 password submenu.
                Select Case Key
                    Case "C"
                        LCD_Line1 = ">3.- Acceso"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "4.- Fichaje"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,1"
                    Case "D"
                        LCD_Line1 = "4.- Fichaje"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = ">5.- Salir"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,3"
                    Case "B"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                    Case "A"
                        LCD_Line1 = ">4.1.- Por Huella"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "4.2.- Por Password"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,2,1"

                End Select

                'Menu principal
            Case "0,2,1"

                ' The cursor is on 4.1: D moves to 4.2, B returns to the item 4 page and A starts
                ' fingerprint identification. C has no Case, since 4.1 is the top entry.
                Select Case Key
                    Case "D"
                        LCD_Line1 = "4.1.- Por Huella"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = ">4.2.- Por Password"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,2,2"

                    Case "B"
                        LCD_Line1 = ">4.- Fichaje"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "5.- Salir"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,2"

                    Case "A"
                        'lanzo comprobacion de huella..
                        Call iniciar_identificacion_term3(3)

                End Select

                'Menu principal
            Case "0,2,2"

                ' The cursor is on 4.2: C moves back to 4.1, B returns to the item 4 page and A
                ' opens ID entry.
                Select Case Key
                    Case "C"
                        LCD_Line1 = ">4.1.- Por Huella"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "4.2.- Por Password"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,2,1"
                    Case "B"
                        LCD_Line1 = ">4.- Fichaje"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "5.- Salir"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,2"
                    Case "A"
                        LCD_Line1 = "Introduzca su ID:"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = ""
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,2,2,1"

                End Select

                'Menu principal
            Case "0,2,2,1"

                ' ID entry works as in "0,1,2,1", but it continues to "0,2,2,2", and B returns to
                ' the 4.2 submenu page.
                Select Case Key
                    Case "B"
                        LCD_Line1 = "4.1.- Por Huella"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = ">4.2.- Por Password"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,2,2"

                    Case "A"
                        'el id ya me lo ha traido del lector
                        Call obtener_Datos_usuario_por_password3(id_usu_deID3)

                        ' As in "0,1,2,1", a state of "0" after the lookup means no password
                        ' prompt is drawn.
                        If num_menu_term_3 <> "0" Then
                            num_menu_term_3 = "0,2,2,2"

                            pass_usu_depass3 = ""
                            LCD_Line1 = "Introduzca Password:"
                            Linea1 = StringLen20(LCD_Line1)
                            Linea2 = pass_usu_depass3
                            resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                        Else
                        End If


                    Case "F"

                        id_usu_deID3 = ""
                        LCD_Line1 = "Introduzca su ID:"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = id_usu_deID3
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        'valores de UP & DOWN
                    Case "D"
                    Case "C"
                    Case Else

                        id_usu_deID3 = id_usu_deID3 & Key

                        LCD_Line1 = "Introduzca su ID:"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = id_usu_deID3
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                End Select


                'Menu principal
            Case "0,2,2,2"

                ' The password check works as in "0,1,2,2", with success state "0,2,2,2,si". B
                ' here goes back to ID entry for this path.
                Select Case Key
                    Case "B"

                        id_usu_deID3 = ""
                        LCD_Line1 = "Introduzca su ID:"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = id_usu_deID3
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,2,2,1"

                    Case "A"

                        If pass_usu_depass3 = pass_usu_term3 Then
                            num_menu_term_3 = "0,2,2,2,si"
                            'escribo el mensaje de incidencia
                            Call CodeSearch3(id_usu_term3, nom_usu_term3)

                            Call ShowWelcome3(nom_usu_term3)

                        Else
                            ' On a mismatch the flow returns to "0". The typed password is left
                            ' for state "0" to clear on the next press.
                            LCD_Line1 = "Password Incorrecto"
                            Linea1 = StringLen20(LCD_Line1)
                            LCD_Line1 = ""
                            Linea2 = StringLen20(LCD_Line1)
                            resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                            num_menu_term_3 = "0"
                            Timer4.Enabled = True
                            Exit Sub
                        End If

                    Case "F"

                        pass_usu_depass3 = ""
                        LCD_Line1 = "Introduzca Password:"
                        Linea1 = StringLen20(LCD_Line1)
                        Linea2 = pass_usu_depass3
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        'valores de UP & DOWN
                    Case "D"
                    Case "C"
                    Case Else

                        pass_usu_depass3 = pass_usu_depass3 & Key

                        LCD_Line1 = "Introduzca Password:"
                        Linea1 = StringLen20(LCD_Line1)

                        ' The masking works as in "0,1,2,2": a 3-character password shows "***".
                        Dim longitud3 As Integer = Len(pass_usu_depass3)
                        Dim i3 As Integer
                        Dim nuevotemp3 As String
                        For i3 = 1 To longitud3 Step 1
                            nuevotemp3 = nuevotemp3 & "*"
                        Next
                        Linea2 = nuevotemp3

                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                End Select


            ' Item 5 (Salir): A and B both return to "0" and restart Timer4. D has no Case, since
            ' this is the last item.
            Case "0,3"
                Select Case Key
                    Case "C"
                        LCD_Line1 = ">4.- Fichaje"
                        Linea1 = StringLen20(LCD_Line1)
                        LCD_Line1 = "5.- Salir"
                        Linea2 = StringLen20(LCD_Line1)
                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_3 = "0,2"
                    Case "B"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                    Case "A"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                End Select

            ' This password-only state has its own outcomes: a match sets "0,1,2,si", and a
            ' mismatch sets "0,1,2,no" with tTOutFinMis = 10. Neither outcome state has a Case in
            ' this Select.
            Case "0,4"
                Select Case Key
                    Case "B"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                        ' Leaving by B, F, a match or a mismatch empties pass_usu_depass3, so the
                        ' next entry starts blank.
                        pass_usu_depass3 = ""
                    Case "A"

                        ' On a match the state changes but nothing is drawn and Timer4 stays off.
                        If pass_usu_depass3 = pass_usu_term3 Then
                            num_menu_term_3 = "0,1,2,si"
                            pass_usu_depass3 = ""

                        Else
                            ' Only this mismatch branch sets tTOutFinMis before switching Timer4
                            ' on; the other password states leave it alone.
                            LCD_Line1 = "Password Incorrecto"
                            Linea1 = StringLen20(LCD_Line1)
                            LCD_Line1 = ""
                            Linea2 = StringLen20(LCD_Line1)
                            resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)
                            num_menu_term_3 = "0,1,2,no"
                            pass_usu_depass3 = ""
                            tTOutFinMis = 10
                            Timer4.Enabled = True
                            Exit Sub
                        End If
                    ' Here F cancels the whole entry and returns to "0", instead of clearing the
                    ' buffer as the other password states do.
                    Case "F"
                        Timer4.Enabled = True
                        num_menu_term_3 = "0"
                        pass_usu_depass3 = ""
                    Case "D"
                    Case "C"
                    Case Else
                        pass_usu_depass3 = pass_usu_depass3 & Key

                        LCD_Line1 = "Introduzca Password:"
                        Linea1 = StringLen20(LCD_Line1)

                        ' The masking matches the other password states, so after two keys the
                        ' second line reads "**".
                        Dim longitud As Integer = Len(pass_usu_depass3)
                        Dim i As Integer
                        Dim nuevotemp As String

                        For i = 1 To longitud Step 1
                            nuevotemp = nuevotemp & "*"
                        Next
                        Linea2 = nuevotemp

                        resultado = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                End Select

        End Select

    End Sub

#End Region

End Class
