' Turns each keypress from the terminal-15 keypad into a step of a menu state machine. The current
' screen is kept in num_menu_term_15 as a comma path, for example "0,2,2,1". A key either redraws
' a two-line screen through KBIOMAXctl15.WriteDisplay, adds a character to a shared buffer
' (cod_acc_term_15, id_usu_deID15 or pass_usu_depass15), or hands the result to routines such as
' iniciar_identificacion_term15, UserIdentify_DNI15, obtener_Datos_usuario_por_password15 and
' anotar_fichaje15. When tt15 shows "1", a front-screen shortcut runs before the main dispatch.
' Timer21 is stopped on every key and is enabled again only by branches that return to idle or
' show an error.
Imports System.Data.SqlClient

Imports System.Math
Imports System.Drawing.Imaging
Imports KimLib01
Imports System.Drawing.Color
Imports System.Drawing.SystemColors


Partial Public Class form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Runs once per key event with Key as a single character. Across the screens, A confirms, B
    ''' goes back or cancels, C moves up, D moves down and F clears typed input, though each state
    ''' decides which of these it honours.
    ''' </summary>
    Private Sub KBIOMAXctl15_OnKey(ByVal Key As String) Handles KBIOMAXctl15.OnKey

        Dim resultado As Byte
        Dim cadena_inicial As String
        Dim Linea1 As String
        Dim Linea2 As String

        ' Every key restarts the idle count. timeout_t15 and w15 go back to zero and Timer21
        ' stops. Timer21 stays off until some branch below enables it, and those branches are the
        ' ones that set state "0" or show an error.
        timeout_t15 = 0
        Timer21.Enabled = False
        w15 = 0

        ' The shortcut applies only when tt15 reads "1" and the terminal is not in one of the four
        ' text-entry states ("0,4", the ID and password prompts "0,1,2,1" and "0,1,2,2", and
        ' "DNI_1"). The exclusion lets digits typed into those prompts reach their buffers instead
        ' of starting identification again. The comparisons use And, so all four are always
        ' evaluated.
        If tt15.Text = "1" And num_menu_term_15 <> "0,4" And num_menu_term_15 <> "0,1,2,1" And num_menu_term_15 <> "0,1,2,2" And num_menu_term_15 <> "DNI_1" Then
            ' portada y cuando lo selecciona

            Select Case Key
                Case Is = "D"

                    ' The setting must be exactly the string "1". Any other value takes the
                    ' not-allowed branch.
                    If My.Settings.permitir_dni = "1" Then
                        cadena_inicial = "Introduzca su DNI"
                        ' Linea1 and Linea2 are joined into one string for WriteDisplay. Prompt
                        ' lines go through KimLib01.StringLen20. The second line is left empty or
                        ' set to the raw typed buffer.
                        Linea1 = KimLib01.StringLen20(cadena_inicial)
                        Linea2 = ""

                        ' Shortcut paths work on door 15, the same number passed to
                        ' iniciar_identificacion_term15.
                        puerta15 = 15
                        ' Both DNI buffers start empty, so a new DNI never carries characters from
                        ' an earlier attempt.
                        DNI_usu_deID15 = ""
                        cod_acc_term_15 = ""
                        resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)

                        ' This branch has no Exit Sub, so execution continues into the dispatch
                        ' below with state "DNI_1" and Key "D". The DNI_1 branch ignores "D", so
                        ' the key is not added to the buffer.
                        num_menu_term_15 = "DNI_1"

                    Else
                        cadena_inicial = "    SISTEMA DNI     "
                        Linea1 = KimLib01.StringLen20(cadena_inicial)
                        cadena_inicial = "    NO PERMITIDO    "
                        Linea2 = KimLib01.StringLen20(cadena_inicial)
                        resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                        ' The rejection ends at idle state "0" with Timer21 enabled again. Exit
                        ' Sub keeps "D" from reaching the dispatch.
                        Timer21.Enabled = True
                        num_menu_term_15 = "0"
                        cod_acc_term_15 = ""
                        Exit Sub
                    End If

                ' C goes straight to the code path's ID prompt, skipping the menu and door choice.
                ' Exit Sub matters here: without it, state "0,1,2,1" would handle Key "C" in its
                ' Case Else and the ID would start as "C".
                Case Is = "C"
                    cadena_inicial = "Introduzca su ID:"
                    Linea1 = KimLib01.StringLen20(cadena_inicial)
                    Linea2 = ""
                    puerta15 = 15
                    id_usu_deID15 = ""
                    resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_15 = "0,1,2,1"
                    Exit Sub

                ' Any other key, digits included, starts identification on door 15 at once with
                ' state "0,1,2". Exit Sub stops the dispatch from handling the same key again. For
                ' example, "1" or "A" in state "0,1,2" would call iniciar_identificacion_term15 a
                ' second time.
                Case Else
                    num_menu_term_15 = "0,1,2"
                    puerta15 = 15

                    iniciar_identificacion_term15(15)
                    Exit Sub

            End Select
        End If

        ' This is the main dispatch, with one Case per screen. A state that is not listed reaches
        ' the empty Case Else at the end, and the key has no effect there.
        Select Case num_menu_term_15

            Case Is = "DNI_1"
            Select Case Key
                ' B abandons DNI entry. The state returns to idle, the typed DNI is discarded and
                ' Timer21 runs again.
                Case Is = "B"
                    Timer21.Enabled = True
                    num_menu_term_15 = "0"
                    cod_acc_term_15 = ""

                Case Is = "A"
                    ' A with an empty buffer is treated as a cancel. UserIdentify_DNI15 is
                    ' therefore only called with at least one typed character.
                    If cod_acc_term_15 = "" Then
                        Timer21.Enabled = True
                        num_menu_term_15 = "0"
                        cod_acc_term_15 = ""
                        Exit Sub

                    End If
                    ' The state changes to "0,1,2" before UserIdentify_DNI15 runs, so any state
                    ' that routine sets itself is the one left when this handler returns.
                    num_menu_term_15 = "0,1,2"

                    UserIdentify_DNI15(cod_acc_term_15)

                ' F, E, D and C are accepted but do nothing, so F does not clear the DNI as it
                ' clears the ID and password buffers. Every remaining key is appended and the
                ' buffer is shown unmasked. For example, keys 4, 5, 6 produce "456" on the second
                ' line.
                Case Is = "F"

                Case Is = "E"
                Case Is = "D"
                Case Is = "C"
                Case Else
                    cod_acc_term_15 = cod_acc_term_15 & Key

                    cadena_inicial = "Introduzca su DNI"
                    Linea1 = KimLib01.StringLen20(cadena_inicial)
                    Linea2 = cod_acc_term_15

                    resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
            End Select

            Case Is = "0"
                    ' Any key in the idle state clears the ID and password buffers, before the key
                    ' is even looked at. Leftovers from an earlier attempt are gone before a new
                    ' path starts from here.
                    id_usu_deID15 = ""
                    pass_usu_depass15 = ""
                    Select Case Key
                        Case Is = "B"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"
                        ' A starts fingerprint clock-in directly. It uses state "0,2,1", the same
                        ' state menu item 4.1 holds when its A key calls
                        ' iniciar_identificacion_term15.
                        Case Is = "A"
                            num_menu_term_15 = "0,2,1"
                            iniciar_identificacion_term15(15)

                        ' C jumps to the door-number prompt of menu 3.1 (state "0,1,1"). It skips
                        ' scrolling through items 1 and 2.
                        Case Is = "C"
                            cadena_inicial = "3.1.- Puerta Numero?"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = ""
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,1,1"

                        ' Any other key opens the scrolling menu at its first screen, with item 1
                        ' marked by ">".
                        Case Else
                            cadena_inicial = ">1.- Incidencia"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "2.- Incidencia Temporizada"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,0"

                    End Select

            ' The scrolling menu shows two consecutive items with ">" on the selected one. D moves
            ' down through "0,0" (1), "0,0b" (2), "0,1" (3), "0,2" (4) and "0,3" (5), and C moves
            ' back up. A enters the marked item and B leaves to idle. C on this first screen only
            ' redraws it.
            Case Is = "0,0"
                    Select Case Key
                        Case Is = "C"
                            cadena_inicial = ">1.- Incidencia"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "2.- Incidencia Temporizada"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,0"
                        Case Is = "D"
                            cadena_inicial = ">2.- Incidencia Temporizada"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "3.- Acceso"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,0b"
                        Case Is = "B"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"
                        Case Is = "A"
                            ' A opens item 1.1, which asks for an incident number. Its answer is
                            ' read by state "0,0,1".
                            cadena_inicial = "1.1.- N. Incidencia?"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = ""
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,0,1"
                    End Select

            ' The incident number is a single keypress. B returns to the menu, and A, C and F are
            ' ignored. Any other key is stored in inci_term15 and echoed. For example, key 7 shows
            ' "Incidencia N. 7" and then asks for fingerprint or card.
            Case Is = "0,0,1"
                    Select Case Key
                        Case Is = "B"

                            cadena_inicial = ">1.- Incidencia"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "2.- Incidencia Temporizada"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,0"

                        Case Is = "A"

                        Case Is = "C"

                        Case Is = "F"

                        Case Else
                            cadena_inicial = "Incidencia N. " & Key
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "Ponga huella o Tarjeta"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            inci_term15 = Key
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,0,2"


                    End Select

            ' The terminal waits for fingerprint or card with the incident already stored in
            ' inci_term15. A calls iniciar_identificacion_term15 while the state is still "0,0,2".
            ' B drops the incident and returns to idle.
            Case Is = "0,0,2"
                    Select Case Key
                        Case Is = "A"

                            iniciar_identificacion_term15(15)

                        Case Is = "B"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"

                    End Select
                ' ######### ############ 15 Acceso a puerta T con incidencia y fichaje24 #########################################################################

            Case Is = "0,0,2,1"
                    ' A records a clock-in for id_usu_term15. Int then CInt turn the stored value
                    ' into an Integer, so "42" becomes 42, while a non-numeric value raises a
                    ' conversion error before anotar_fichaje15 runs. Nothing in this handler sets
                    ' "0,0,2,1"; the handler only reacts to it.
                    Select Case Key
                        Case Is = "A"

                            anotar_fichaje15(CInt(Int(id_usu_term15)))


                        ' When seg_fich15 is "1" after the clock-in, the user is looked up and
                        ' welcomed under state "0,2,2,2,si", the same result state the password
                        ' clock-in reaches. The flag then goes back to "0", so the next pass does
                        ' not find it set.
                        If seg_fich15 = "1" Then
                            num_menu_term_15 = "0,2,2,2,si"
                            CodeSearch15(id_usu_term15, nom_usu_term15)
                            ShowWelcome15(nom_usu_term15)
                            seg_fich15 = "0"
                        Else


                        End If


                        Case Is = "B"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"

                    End Select

            ' This screen marks item 2, the timed incident. C and D scroll, A opens its number
            ' prompt and B returns to idle.
            Case Is = "0,0b"
                    Select Case Key

                        Case Is = "C"
                            cadena_inicial = ">1.- Incidencia"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "2.- Incidencia Temporizada"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,0"
                        Case Is = "D"
                            cadena_inicial = ">3.- Acceso"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "4.- Fichaje"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,1"
                        Case Is = "B"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"
                        Case Is = "A"
                            cadena_inicial = "2.1.- N. Incidencia T?"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = ""
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,0b,1"
                    End Select

            ' This works like the plain incident prompt, but A, C, D, E and F are all ignored
            ' here. Only the remaining keys become the one-character timed incident number in
            ' inci_term15. B goes back to the item-2 screen.
            Case Is = "0,0b,1"
                    Select Case Key
                        Case Is = "B"
                            cadena_inicial = ">2.- Incidencia Temporizada"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "3.- Acceso"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,0b"

                        Case Is = "A", "C", "D", "E", "F"
                        Case Else
                            cadena_inicial = "Incidencia T. N. " & Key
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "Ponga huella o Tarjeta"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            inci_term15 = Key
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,0b,2"
                    End Select

            ' The terminal waits for fingerprint or card for a timed incident. A starts
            ' identification with the state left at "0,0b,2", and B returns to idle.
            Case Is = "0,0b,2"
                    Select Case Key
                        Case Is = "A"

                            iniciar_identificacion_term15(15)

                        Case Is = "B"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"

                    End Select
                ' ######### Acceso temporizado a puerta con incidencia T. y fichaje24 #########################################################################

            Case Is = "0,0b,2,1"
                    ' A records the clock-in with the same Int/CInt conversion as the plain
                    ' incident path. Unlike that path, no seg_fich15 check or welcome follows
                    ' here.
                    Select Case Key
                        Case Is = "A"

                            anotar_fichaje15(CInt(Int(id_usu_term15)))

                        Case Is = "B"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"

                    End Select

            ' This screen marks item 3, access. A asks for the door number, D moves on to item 4
            ' and C goes back to item 2.
            Case Is = "0,1"
                    Select Case Key
                        Case Is = "C"
                            cadena_inicial = ">2.- Incidencia Temporizada"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "3.- Acceso"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,0b"
                        Case Is = "D"
                            cadena_inicial = ">4.- Fichaje"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "5.- Salir"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,2"

                        Case Is = "B"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"

                        Case Is = "A"
                            cadena_inicial = "3.1.- Puerta Numero?"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = ""
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,1,1"

                    End Select


            ' The door number is one keypress, so it is always one character. A, C, D, E and F are
            ' ignored.
            Case Is = "0,1,1" ' BARRIDO PARA PASAR LA NUMERACION A TECLAS PULSADAS Y GUARDARA
                    Select Case Key
                        Case Is = "B"
                            cadena_inicial = ">3.- Acceso"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "4.- Fichaje"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,1"

                        Case Is = "A"

                        Case Is = "C"

                        Case Is = "F"

                        Case Is = "D"

                        Case Is = "E"

                        Case Else
                            ' Int turns the digit key into the door number, for example "3"
                            ' becomes 3. It replaces the door 15 that the shortcut paths set, and
                            ' iniciar_identificacion_term15 is called later while this value stays
                            ' in puerta15.
                            puerta15 = Int(Key)
                            cadena_inicial = "Puerta N." & Key & " Escoja:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "1.Hue 2.Cod 3.Tarj"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,1,2"
                    End Select

            ' The user chooses how to identify for the chosen door. "1" and A both start
            ' identification, "2" opens ID entry, and B goes back to the door prompt. "3" only
            ' shows the card prompt and leaves the state at "0,1,2", so a later "1" or A still
            ' starts identification.
            Case Is = "0,1,2"
                    Select Case Key
                        Case Is = "B"

                            cadena_inicial = "3.1.- Numero de Puerta?"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = ""
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,1,1"

                        Case Is = "1"
                            iniciar_identificacion_term15(15)


                        Case Is = "3"
                            cadena_inicial = "Pase su tarjeta:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            Linea2 = ""
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)

                        Case Is = "2"
                            cadena_inicial = "Introduzca su ID:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            Linea2 = ""
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,1,2,1"

                        Case Is = "A"

                            iniciar_identificacion_term15(15)

                    End Select

            Case Is = "0,1,2,1"
                    Select Case Key
                        Case Is = "B"
                            ' Going back rebuilds the method screen from puerta15, because the
                            ' door key typed earlier is no longer available.
                            cadena_inicial = "Puerta N." & puerta15 & " Escoja:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "1.Hue 2.Cod 3.Tarj"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,1,2"
                        Case Is = "A"
                            ' The user is looked up by the typed ID. Afterwards a state of "0"
                            ' counts as failure and anything else counts as success. On success
                            ' the password buffer is emptied and password entry begins under
                            ' "0,1,2,2".
                            obtener_Datos_usuario_por_password15(id_usu_deID15)

                            If num_menu_term_15 <> "0" Then
                                num_menu_term_15 = "0,1,2,2"

                                pass_usu_depass15 = ""

                                cadena_inicial = "Introduzca Password:"
                                Linea1 = KimLib01.StringLen20(cadena_inicial)
                                Linea2 = pass_usu_depass15
                                resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)


                            Else

                            End If

                        ' F wipes the ID typed so far and shows the empty prompt, without leaving
                        ' ID entry.
                        Case Is = "F"
                            id_usu_deID15 = ""
                            cadena_inicial = "Introduzca su ID:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            Linea2 = id_usu_deID15
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)


                        ' Every key not handled above, letters such as C, D and E included, is
                        ' appended to the ID and shown unmasked.
                        Case Else
                            id_usu_deID15 = id_usu_deID15 & Key
                            cadena_inicial = "Introduzca su ID:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            Linea2 = id_usu_deID15
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                    End Select

            Case Is = "0,1,2,2"
                    Select Case Key
                        ' B returns to ID entry with an emptied ID. The password buffer is left as
                        ' it is until the next successful lookup clears it.
                        Case Is = "B"

                            id_usu_deID15 = ""
                            cadena_inicial = "Introduzca su ID:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            Linea2 = id_usu_deID15
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,1,2,1"

                        Case Is = "A"

                            ' The typed password is compared as a string with pass_usu_term15. On
                            ' a match the state becomes "0,1,2,2,si", then CodeSearch15 and
                            ' ShowWelcome15 run with the user's ID and name. On a mismatch an
                            ' error is shown and the terminal returns to idle with Timer21
                            ' enabled.
                            If pass_usu_depass15 = pass_usu_term15 Then
                                num_menu_term_15 = "0,1,2,2,si"

                                CodeSearch15(id_usu_term15, nom_usu_term15)
                                ShowWelcome15(nom_usu_term15)

                            Else
                                cadena_inicial = "Password Incorrecto"
                                Linea1 = KimLib01.StringLen20(cadena_inicial)
                                cadena_inicial = ""
                                Linea2 = KimLib01.StringLen20(cadena_inicial)
                                resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_15 = "0"
                                Timer21.Enabled = True

                            End If

                        Case Is = "F"
                            pass_usu_depass15 = ""
                            cadena_inicial = "Introduzca Password:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            Linea2 = pass_usu_depass15
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)


                        ' The password is never echoed: the second line gets one asterisk per
                        ' typed character. For example, after keys 4, 7 and 1 the display shows
                        ' "***".
                        Case Else
                            pass_usu_depass15 = pass_usu_depass15 & Key

                            cadena_inicial = "Introduzca Password:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)

                            Dim longitud1 = Len(pass_usu_depass15)
                            Dim cadena3 As String

                            For i = 1 To longitud1
                                cadena3 = cadena3 & "*"
                            Next
                            Linea2 = cadena3

                        resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                    End Select

            ' This screen marks item 4, clock-in. A opens its submenu with the choice between
            ' fingerprint (4.1) and password (4.2). C goes back to item 3 and D moves on to item
            ' 5.
            Case Is = "0,2"
                    Select Case Key
                        Case Is = "C"
                            cadena_inicial = ">3.- Acceso"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "4.- Fichaje"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,1"
                        Case Is = "D"
                            cadena_inicial = "4.- Fichaje"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = ">5.- Salir"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,3"

                        Case Is = "B"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"
                        Case Is = "A"
                            cadena_inicial = ">4.1.- Por Huella"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "4.2.- Por Password"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,2,1"
                    End Select

            ' Option 4.1 (fingerprint) is marked. D moves to 4.2, B returns to the item-4 screen,
            ' and A starts identification with the state left at "0,2,1". C has no case here
            ' because 4.1 is already the top.
            Case Is = "0,2,1"
                    Select Case Key
                        Case Is = "D"
                            cadena_inicial = "4.1.- Por Huella"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = ">4.2.- Por Password"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,2,2"
                        Case Is = "B"
                            cadena_inicial = ">4.- Fichaje"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "5.- Salir"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,2"
                        Case Is = "A"
                            iniciar_identificacion_term15(15)

                    End Select

            ' Option 4.2 (password) is marked. C moves back to 4.1, B returns to the item-4
            ' screen, and A opens ID entry under "0,2,2,1" with an empty second line.
            Case Is = "0,2,2"
                    Select Case Key
                        Case Is = "C"
                            cadena_inicial = ">4.1.- Por Huella"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "4.2.- Por Password"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,2,1"
                        Case Is = "B"
                            cadena_inicial = ">4.- Fichaje"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "5.- Salir"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,2"
                        Case Is = "A"
                            cadena_inicial = "Introduzca su ID:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            Linea2 = ""
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,2,2,1"
                    End Select

            ' ID entry for password clock-in follows the same rules as "0,1,2,1". The differences
            ' are that B returns to the 4.2 screen and a successful lookup leads to "0,2,2,2".
            Case Is = "0,2,2,1"
                    Select Case Key
                        Case Is = "B"
                            cadena_inicial = "4.1.- Por Huella"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = ">4.2.- Por Password"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,2,2"
                        Case Is = "A"
                            ' As in the access path, a state of "0" after the lookup is taken as
                            ' failure. Any other state starts password entry with an emptied
                            ' buffer.
                            obtener_Datos_usuario_por_password15(id_usu_deID15)

                            If num_menu_term_15 <> "0" Then
                                num_menu_term_15 = "0,2,2,2"

                                pass_usu_depass15 = ""

                                cadena_inicial = "Introduzca Password:"
                                Linea1 = KimLib01.StringLen20(cadena_inicial)
                                Linea2 = pass_usu_depass15
                                resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)

                            Else

                            End If
                        Case Is = "F"
                            id_usu_deID15 = ""
                            cadena_inicial = "Introduzca su ID:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            Linea2 = id_usu_deID15
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)

                        Case Else
                            id_usu_deID15 = id_usu_deID15 & Key
                            cadena_inicial = "Introduzca su ID:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            Linea2 = id_usu_deID15
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)

                    End Select

            ' Password entry for clock-in mirrors "0,1,2,2". B goes back to an empty ID prompt,
            ' and A compares against pass_usu_term15. F clears the typed password, and other keys
            ' append and show asterisks.
            Case Is = "0,2,2,2"
                    Select Case Key
                        Case Is = "B"
                            id_usu_deID15 = ""
                            cadena_inicial = "Introduzca su ID:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            Linea2 = id_usu_deID15
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,2,2,1"
                        Case Is = "A"

                            ' A match sets "0,2,2,2,si" before CodeSearch15 and ShowWelcome15 run,
                            ' the same result state the incident clock-in reaches when seg_fich15
                            ' is "1".
                            If pass_usu_depass15 = pass_usu_term15 Then
                                num_menu_term_15 = "0,2,2,2,si"

                                CodeSearch15(id_usu_term15, nom_usu_term15)
                                ShowWelcome15(nom_usu_term15)

                            Else
                                cadena_inicial = "Password Incorrecto"
                                Linea1 = KimLib01.StringLen20(cadena_inicial)
                                cadena_inicial = ""
                                Linea2 = KimLib01.StringLen20(cadena_inicial)
                                resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_15 = "0"
                                Timer21.Enabled = True

                            End If

                        Case Is = "F"
                            pass_usu_depass15 = ""
                            cadena_inicial = "Introduzca Password:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            Linea2 = pass_usu_depass15
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)


                        ' Typed characters are masked here too, one asterisk per character of
                        ' pass_usu_depass15.
                        Case Else
                            pass_usu_depass15 = pass_usu_depass15 & Key

                            cadena_inicial = "Introduzca Password:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)

                            Dim longitud1 = Len(pass_usu_depass15)
                            Dim cadena3 As String

                            For i = 1 To longitud1
                                cadena3 = cadena3 & "*"
                            Next
                            Linea2 = cadena3
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                    End Select

            ' Item 5 is the exit. A and B both return to idle and enable Timer21 again, and C
            ' moves back to item 4.
            Case Is = "0,3"
                    Select Case Key ' salir de la configuracion
                        Case Is = "C"
                            cadena_inicial = ">4.- Fichaje"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)
                            cadena_inicial = "5.- Salir"
                            Linea2 = KimLib01.StringLen20(cadena_inicial)
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_15 = "0,2"

                        Case Is = "B"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"

                        Case Is = "A"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"

                    End Select


            ' This password state is never set in this handler, and the shortcut block excludes it
            ' so digits reach the buffer. B and F both cancel to idle and empty the buffer,
            ' whereas in the other password states F only clears the input.
            Case Is = "0,4"
                    Select Case Key

                        Case Is = "B"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"
                            pass_usu_depass15 = ""

                        Case Is = "A"
                            ' A match gives "0,1,2,si" and empties the buffer; no display write or
                            ' timer change happens here. A mismatch shows the error, sets
                            ' "0,1,2,no", puts 15 in tTOutFinMis, empties the buffer and enables
                            ' Timer21.
                            If pass_usu_depass15 = pass_usu_term15 Then
                                num_menu_term_15 = "0,1,2,si"
                                pass_usu_depass15 = ""

                            Else
                                cadena_inicial = "Password Incorrecto"
                                Linea1 = KimLib01.StringLen20(cadena_inicial)
                                cadena_inicial = ""
                                Linea2 = KimLib01.StringLen20(cadena_inicial)
                                resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_15 = "0,1,2,no" ' ACTIVARA TIMER DE RESTABLECIMIENTO DESDE TERMINAL
                                pass_usu_depass15 = ""
                                tTOutFinMis = 15
                                Timer21.Enabled = True

                            End If

                        Case Is = "F"
                            Timer21.Enabled = True
                            num_menu_term_15 = "0"
                            pass_usu_depass15 = ""

                        ' Any other key is appended to the password and shown as asterisks. For
                        ' example, two keys display "**".
                        Case Else
                            pass_usu_depass15 = pass_usu_depass15 & Key

                            cadena_inicial = "Introduzca Password:"
                            Linea1 = KimLib01.StringLen20(cadena_inicial)

                            Dim longitud1 = Len(pass_usu_depass15)
                            Dim cadena3 As String

                            For i = 1 To longitud1
                                cadena3 = cadena3 & "*"
                            Next
                            Linea2 = cadena3
                            resultado = KBIOMAXctl15.WriteDisplay(Linea1 & Linea2)
                    End Select

            ' Any state not named above falls here, and the key has no effect in this dispatch.
            ' This covers the "...si" and "...no" result states.
            Case Else
        End Select

    End Sub

End Class
