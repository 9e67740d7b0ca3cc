' Runs the menu on keypad terminal 4. Each key pressed on KBIOMAXctl4 arrives as a string and
' advances a state machine whose position is the string num_menu_term_4, such as "0", "0,1,2" or
' "DNI_1". Each state decides what the key means, writes a prompt back to the same device with
' WriteDisplay and sets the next state. Typed keys build up an ID, DNI or password in form fields
' that persist between key events. When tt4 shows "1", a shortcut block at the top runs first and
' sends the user straight into DNI entry, ID entry or identification. Lookup, identification,
' clock-in recording and the welcome screen are handed to the form's helper methods, and Timer5 is
' stopped on every key and turned back on by each branch here that returns the state to "0".
Imports System.Drawing.Imaging
Imports System.Web.HttpUtility
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Interop.NBioBSPCOMLib
Imports NITGEN.SDK.NBioBSP
Imports KNet

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    'KEYPAD External Recogida de Teclas

    Private Sub KBIOMAXctl4_OnKey(ByVal Key As String) Handles KBIOMAXctl4.OnKey
        ' Every key press resets timeout_t4 and w4 to zero and stops Timer5, so all three restart
        ' from the latest key. Timer5 stays off while the user is inside a menu.
        timeout_t4 = 0

        Timer5.Enabled = False
        w4 = 0

        Dim ret2 As Byte
        Dim Tx1 As String
        Dim Tx2 As String
        '
        ' *****Termo 1 *****
        '
        If tt4.Text = "1" And num_menu_term_4 <> "0,4" And num_menu_term_4 <> "0,1,2,1" And num_menu_term_4 <> "0,1,2,2" And num_menu_term_4 <> "DNI_1" Then
            ' With tt4 showing "1", this block runs for every state except the four listed in the
            ' condition, which are the entry states it leads into. It either exits, or leaves a
            ' state whose handler below ignores the same key. After "D" the state is "DNI_1",
            ' where "D" is skipped. After "C" it is "0,1,2,1", where "C" is skipped. So in this
            ' mode the regular menu below is reached only for those four states.
            Select Case Key
                Case "D"
                    ' Only the exact setting value "1" allows DNI entry. Any other value shows the
                    ' refusal on both lines, drops back to "0" with Timer5 running and exits
                    ' before the menu below.
                    If My.Settings.permitir_dni = "1" Then
                        Tx1 = StringLen20("Introduzca su DNI")
                        Tx2 = ""
                        ' The DNI route uses door 4. Its digits collect in cod_acc_term_4, and
                        ' both buffers start empty for each new attempt.
                        puerta4 = 4
                        DNI_usu_deID4 = ""
                        cod_acc_term_4 = ""
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "DNI_1"
                    Else
                        Tx1 = StringLen20("    SISTEMA DNI     ")
                        Tx2 = StringLen20("    NO PERMITIDO    ")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                        cod_acc_term_4 = ""
                        Exit Sub
                    End If

                Case "C"
                    Tx1 = StringLen20("Introduzca su ID:")
                    Tx2 = ""
                    puerta4 = 4
                    id_usu_deID4 = ""
                    ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                    num_menu_term_4 = "0,1,2,1"
                ' Any other key, digits included, skips the menus. The state is set to "0,1,2"
                ' first, identification is started for door 4, and the handler exits so the same
                ' key is not handled again below.
                Case Else
                    num_menu_term_4 = "0,1,2"
                    puerta4 = 4
                    Call iniciar_identificacion_term4(4)
                    Exit Sub
            End Select
        End If
        '
        ' *****fin Termo 1 *****
        '

        Select Case num_menu_term_4
            ' DNI_1 collects the DNI. Every key except A, B and the ignored letters C to F is
            ' appended to cod_acc_term_4 and echoed unmasked, so keys 1, 2, 3 show "123" on the
            ' second line.
            Case "DNI_1"
                '
                Select Case Key
                    Case "B" ''Barrar'''
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                        cod_acc_term_4 = ""
                    Case "A" ''Entrar'''
                        ' A with nothing typed is treated as a cancel, so an empty DNI never
                        ' reaches UserIdentify_DNI4.
                        If cod_acc_term_4 = "" Then
                            Timer5.Enabled = True
                            num_menu_term_4 = "0"
                            cod_acc_term_4 = ""
                            Exit Sub
                        End If
                        ' The state moves to "0,1,2" before the call, so UserIdentify_DNI4 runs
                        ' with the menu already in that state.
                        num_menu_term_4 = "0,1,2"
                        UserIdentify_DNI4(cod_acc_term_4)
                    Case "F", "E", "D", "C"
                    Case Else
                        cod_acc_term_4 = cod_acc_term_4 & Key
                        Tx1 = StringLen20("Introduzca su DNI")
                        Tx2 = cod_acc_term_4
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                End Select
                '''''''''''''''''''''''''''
                ''''*****Terminal 1*****''

            Case "0"
                ' State "0" is the idle menu. Any key here first wipes the ID and password buffers
                ' left from an earlier attempt.
                id_usu_deID4 = ""
                pass_usu_depass4 = ""
                Select Case Key

                    Case "B" ''Barrar'''
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                        '''''''''''''''''''''''''''
                        ''''*****Incidencias*****''

                    Case "A" ''Aceptar'''
                        ' A from idle starts identification with the state "0,2,1", the same state
                        ' as choosing item 4.1 in the clock-in submenu.
                        num_menu_term_4 = "0,2,1"
                        iniciar_identificacion_term4(4)

                    ' C from idle skips the menu list and goes straight to the door-number prompt
                    ' of item 3.
                    Case "C"
                        Tx1 = StringLen20("3.1.- Puerta Numero?")
                        Tx2 = StringLen20("")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,1,1"
                    ' Any other key opens the first page of the five-item list. The ">" marks the
                    ' highlighted item, and the state name records which item that is.
                    Case Else
                        Tx1 = StringLen20(">1.- Incidencia")
                        Tx2 = StringLen20("2.- Incidencia Temporizada")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,0"
                End Select
            ' The list is shown two lines at a time. C moves up, D moves down, A enters the
            ' highlighted item and B backs out to idle. "0,0" highlights item 1, "0,0b" item 2,
            ' "0,1" item 3, "0,2" item 4 and "0,3" item 5. C on item 1 only redraws the same page,
            ' because nothing is above it.
            Case "0,0"

                Select Case Key
                    Case "C" ''arriba'''
                        Tx1 = StringLen20(">1.- Incidencia")
                        Tx2 = StringLen20("2.- Incidencia Temporizada")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,0"
                    Case "D" ''Flecha baja'''
                        Tx1 = StringLen20(">2.- Incidencia Temporizada")
                        Tx2 = StringLen20("3.- Acceso")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,0b"
                    Case "B" ''Barrar'''
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                    Case "A" ''Entrar'''
                        Tx1 = StringLen20("1.1.- N. Incidencia?")
                        Tx2 = StringLen20("")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,0,1"
                End Select
            ' The incident number is a single key. Pressing 5 stores "5" in inci_term4, shows
            ' "Incidencia N. 5" and moves on at once. Keys other than A, B, C and D, including E
            ' and F, are taken as the number in this state.
            Case "0,0,1"
                Select Case Key
                    Case "B" ''barrar'''
                        Tx1 = StringLen20(">1.- Incidencia")
                        Tx2 = StringLen20("2.- Incidencia Temporizada")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,0"
                        ''''''''''''''''''''''''''''''''
                    Case "A", "C", "D"
                    Case Else
                        Tx1 = StringLen20("Incidencia N. " & Key)
                        Tx2 = StringLen20("Ponga huella o Tarjeta")
                        inci_term4 = Key
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,0,2"
                End Select

            Case "0,0,2"
                ' Only A and B act here. A starts identification for door 4 without changing the
                ' state, so the chosen incident stays in inci_term4 and the state stays "0,0,2".
                Select Case Key
                    Case "A" ''Entrar'''
                        Call iniciar_identificacion_term4(4)
                    Case "B" ''barrar'''
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                End Select
            Case "0,0,2,1"
                ' A records the clock-in through anotar_fichaje4 and then reads seg_fich4. When
                ' the flag is "1", the state becomes "0,2,2,2,si", the user's code and name are
                ' looked up, the welcome is shown and the flag is reset to "0". Any other flag
                ' value changes nothing here.
                Select Case Key
                    Case "A" ''Entrar'''
                        Call anotar_fichaje4(Int(id_usu_term4))

                        If seg_fich4 = "1" Then
                            num_menu_term_4 = "0,2,2,2,si"
                            Call CodeSearch4(id_usu_term4, nom_usu_term4)
                            Call ShowWelcome4(nom_usu_term4)
                            seg_fich4 = "0"
                        Else


                        End If
                    Case "B" ''barrar'''
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                End Select

                ''''''''''''''''''''''''''''''''
            Case "0,0b"

                Select Case Key
                    Case "C" ''arriba'''
                        Tx1 = StringLen20(">1.- Incidencia")
                        Tx2 = StringLen20("2.- Incidencia Temporizada")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,0"
                    Case "D" ''Flecha baja'''
                        Tx1 = StringLen20(">3.- Acceso")
                        Tx2 = StringLen20("4.- Fichaje")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,1"
                    Case "B" ''Barrar'''
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                    ' A on item 2 opens the prompt for a timed incident number, the counterpart of
                    ' item 1's prompt.
                    Case "A" ''Entrar'''
                        Tx1 = StringLen20("2.1.- N. Incidencia T?")
                        Tx2 = StringLen20("")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,0b,1"
                End Select
            Case "0,0b,1"
                Select Case Key
                    ' B returns to the list page with item 2 highlighted, not to idle.
                    Case "B" ''Barrar'''
                        Tx1 = StringLen20(">2.- Incidencia Temporizada")
                        Tx2 = StringLen20("3.- Acceso")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,0b"
                    ' The other letter keys are ignored; a digit is the timed incident number.
                    Case "A", "C", "D", "E", "F"
                    Case Else
                        Tx1 = StringLen20("Incidencia T. N. " & Key)
                        Tx2 = StringLen20("Ponga su huella o Tarjeta")
                        inci_term4 = Key
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,0b,2"
                End Select
            Case "0,0b,2"
                ' Handled the same way as "0,0,2"; only the state name differs, keeping the timed
                ' route separate.
                Select Case Key
                    Case "A" ''Entrar'''
                        Call iniciar_identificacion_term4(4)
                    Case "B" ''Barrar'''
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                End Select
            Case "0,0b,2,1"

                ' Unlike "0,0,2,1", A here records the clock-in without checking seg_fich4 or
                ' showing a welcome.
                Select Case Key
                    Case "A" ''Entrar'''
                        Call anotar_fichaje4(Int(id_usu_term4))
                    Case "B" ''Barrar'''
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                End Select
            Case "0,1"
                Select Case Key
                    Case "C" ''arriba'''
                        Tx1 = StringLen20(">2.- Incidencia Temporizada")
                        Tx2 = StringLen20("3.- Acceso")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,0b"
                    Case "D"
                        Tx1 = StringLen20(">4.- Fichaje")
                        Tx2 = StringLen20("5.- Salir")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,2"
                    Case "B"
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                    ' A on item 3 asks for a door number and moves to "0,1,1".
                    Case "A"
                        Tx1 = StringLen20("3.1.- Puerta Numero?")
                        Tx2 = StringLen20("")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,1,1"
                End Select
            Case "0,1,1"
                Select Case Key
                    ' B goes back to the list with item 3 highlighted.
                    Case "B"
                        Tx1 = StringLen20(">3.- Acceso")
                        Tx2 = StringLen20("4.- Fichaje")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,1"
                    Case "A", "D", "C", "F", "E"

                    Case Else
                        ' The door number is one key, so pressing "7" selects door 7. B and the
                        ' letter keys A, C, D, E and F are handled above.
                        puerta4 = Int(Key)
                        Tx1 = StringLen20("puerta N." & Key & " Escoja:")
                        Tx2 = StringLen20("1.Hue 2.Cod 3.Tarj")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,1,2"
                End Select
            Case "0,1,2"
                ' The user picks how to identify at the chosen door. 1 or A start identification,
                ' and 2 switches to ID entry. 3 only shows the card prompt and leaves the state at
                ' "0,1,2", so the next key is read again as a method choice. B returns to the door
                ' prompt.
                Select Case Key
                    Case "B"
                        Tx1 = StringLen20("3.1.- Numero de Puerta?")
                        Tx2 = StringLen20("")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,1,1"
                    Case "1"
                        Call iniciar_identificacion_term4(4)
                    Case "3"
                        Tx1 = StringLen20("Pase su Tarjeta:")
                        Tx2 = ""
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                    Case "2"
                        Tx1 = StringLen20("Introduzca su ID:")
                        Tx2 = ""
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,1,2,1"
                    Case "A"
                        Call iniciar_identificacion_term4(4)
                End Select
            Case "0,1,2,1"
                ' Typed keys accumulate in id_usu_deID4, F clears the buffer and C and D are
                ' ignored. Keys 4 and 2 followed by A look up the ID "42".
                Select Case Key
                    Case "B"
                        Tx1 = StringLen20("Puerta N." & puerta4 & " Escoja:")
                        Tx2 = StringLen20("1.Hue 2.Cod 3.Tarj")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,1,2"
                    Case "A"
                        ' The check right after the lookup reads num_menu_term_4. The password
                        ' prompt appears only if the state is not "0" after the call; if it is
                        ' "0", nothing more is shown here.
                        Call obtener_Datos_usuario_por_password4(id_usu_deID4)
                        If num_menu_term_4 <> "0" Then
                            num_menu_term_4 = "0,1,2,2"
                            ' The password buffer is emptied before the prompt, so keys from an
                            ' earlier attempt do not carry over into this one.
                            pass_usu_depass4 = ""
                            Tx1 = StringLen20("Introduzca Password:")
                            Tx2 = pass_usu_depass4
                            ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        Else


                        End If
                    Case "F"
                        id_usu_deID4 = ""
                        Tx1 = StringLen20("Introduzca su ID:")
                        Tx2 = id_usu_deID4
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                    Case "D", "C"
                    Case Else
                        id_usu_deID4 = id_usu_deID4 & Key
                        Tx1 = StringLen20("Introduzca su ID:")
                        Tx2 = id_usu_deID4
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                End Select
            Case "0,1,2,2"
                ' Password entry for the door route. Keys build pass_usu_depass4 and F clears it.
                ' B abandons the password and returns to ID entry with a fresh ID buffer.
                Select Case Key
                    Case "B"
                        id_usu_deID4 = ""
                        Tx1 = StringLen20("Introduzca su ID:")
                        Tx2 = id_usu_deID4
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,1,2,1"
                    Case "A"
                        ' This is an exact string match against pass_usu_term4. On a match, the
                        ' state becomes "0,1,2,2,si" and the code lookup and welcome follow.
                        ' Otherwise the error stays on screen, the state returns to "0" with
                        ' Timer5 running, and the handler exits.
                        If pass_usu_depass4 = pass_usu_term4 Then
                            num_menu_term_4 = "0,1,2,2,si"
                            Call CodeSearch4(id_usu_term4, nom_usu_term4)
                            Call ShowWelcome4(nom_usu_term4)
                        Else
                            Tx1 = StringLen20("Password Incorrecto")
                            Tx2 = StringLen20("")
                            ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                            num_menu_term_4 = "0"
                            Timer5.Enabled = True

                            Exit Sub
                        End If
                    Case "F"
                        pass_usu_depass4 = ""
                        Tx1 = StringLen20("Introduzca Password:")
                        Tx2 = pass_usu_depass4
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                    Case "D", "C"
                    Case Else
                        ' Only the typed length is echoed. Results starts as Nothing, which &
                        ' treats as empty, and gains one "*" per character, so after keys 1, 2, 3
                        ' the second line reads "***".
                        pass_usu_depass4 = pass_usu_depass4 & Key
                        Tx1 = StringLen20("Introduzca Password:")
                        Dim i As Integer
                        Dim Results As String
                        Dim ph As Integer
                        ph = Len(pass_usu_depass4)
                        For i = 1 To ph
                            Results = Results & "*"

                        Next
                        Tx2 = Results
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                End Select
            Case "0,2"
                ' termo 1
                Select Case Key
                    Case "C" ''arriba'''
                        Tx1 = StringLen20(">3.- Acceso")
                        Tx2 = StringLen20("4.- Fichaje")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,1"
                    Case "D" ''Flecha baja'''
                        ' This is the last page of the list. The ">" moves to the second line to
                        ' highlight item 5, and there is no further page below it.
                        Tx1 = StringLen20("4.- Fichaje")
                        Tx2 = StringLen20(">5.- Salir")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,3"
                    Case "B" ''Barrar'''
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                    Case "A"
                        Tx1 = StringLen20(">4.1.- Por Huella")
                        Tx2 = StringLen20("4.2.- Por Password")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,2,1"
                End Select
            Case "0,2,1"
                ' D highlights 4.2, and B returns to the list at item 4. A on 4.1 starts
                ' identification with the state left at "0,2,1".
                Select Case Key
                    Case "D"
                        Tx1 = StringLen20("4.1.- Por Huella")
                        Tx2 = StringLen20(">4.2.- Por Password")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,2,2"
                    Case "B"
                        Tx1 = StringLen20(">4.- Fichaje")
                        Tx2 = StringLen20("5.- Salir")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,2"
                    Case "A"
                        Call iniciar_identificacion_term4(4)
                End Select
            Case "0,2,2"
                ' A on 4.2 opens ID entry in "0,2,2,1", and C moves the highlight back to 4.1.
                Select Case Key
                    Case "C"
                        Tx1 = StringLen20(">4.1.- Por Huella")
                        Tx2 = StringLen20("4.2.- Por Password")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,2,1"
                    Case "B"
                        Tx1 = StringLen20(">4.- Fichaje")
                        Tx2 = StringLen20("5.- Salir")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,2"
                    Case "A"
                        Tx1 = StringLen20("Introduzca su ID:")
                        Tx2 = ""
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,2,2,1"
                End Select
            Case "0,2,2,1"
                ' This works like "0,1,2,1" but leads to "0,2,2,2", so the clock-in route and the
                ' door route keep separate state names while sharing the same ID and password
                ' buffers.
                Select Case Key
                    Case "B"
                        Tx1 = StringLen20("4.1.- Por Huella")
                        Tx2 = StringLen20(">4.2.- Por Password")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,2,2"
                    Case "A"
                        Call obtener_Datos_usuario_por_password4(id_usu_deID4)
                        If num_menu_term_4 <> "0" Then
                            num_menu_term_4 = "0,2,2,2"
                            pass_usu_depass4 = ""
                            Tx1 = StringLen20("Introduzca Password:")
                            Tx2 = pass_usu_depass4
                            ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        Else

                        End If
                    Case "F"
                        id_usu_deID4 = ""
                        Tx1 = StringLen20("Introduzca su ID:")
                        Tx2 = id_usu_deID4
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                    Case "D", "C"
                    Case Else
                        id_usu_deID4 = id_usu_deID4 & Key
                        Tx1 = StringLen20("Introduzca su ID:")
                        Tx2 = id_usu_deID4
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                End Select
            Case "0,2,2,2"
                ' This works like "0,1,2,2". A correct password sets "0,2,2,2,si", the same state
                ' the incident route "0,0,2,1" sets after a recorded clock-in.
                Select Case Key
                    Case "B"
                        id_usu_deID4 = ""
                        Tx1 = StringLen20("Introduzca su ID:")
                        Tx2 = id_usu_deID4
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,2,2,1"
                    Case "A"
                        If pass_usu_depass4 = pass_usu_term4 Then
                            num_menu_term_4 = "0,2,2,2,si"
                            Call CodeSearch4(id_usu_term4, nom_usu_term4)
                            Call ShowWelcome4(nom_usu_term4)
                        Else
                            Tx1 = StringLen20("Password Incorrecto")
                            Tx2 = StringLen20("")
                            ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                            num_menu_term_4 = "0"
                            Timer5.Enabled = True

                            Exit Sub
                        End If
                    Case "F"
                        pass_usu_depass4 = ""
                        Tx1 = StringLen20("Introduzca Password:")
                        Tx2 = pass_usu_depass4
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                    Case "D", "C"
                    Case Else
                        ' The password is masked the same way as in the door route: one "*" per
                        ' typed key.
                        pass_usu_depass4 = pass_usu_depass4 & Key
                        Tx1 = StringLen20("Introduzca Password:")
                        Dim i As Integer
                        Dim Results As String
                        Dim ph As Integer
                        ph = Len(pass_usu_depass4)
                        For i = 1 To ph
                            Results = Results & "*"

                        Next
                        Tx2 = Results
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                End Select
            Case "0,3"
                ' The Salir item has no action of its own. Both A and B return to idle and restart
                ' Timer5.
                Select Case Key
                    Case "C"
                        Tx1 = StringLen20(">4.- Fichaje")
                        Tx2 = StringLen20("5.- Salir")
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                        num_menu_term_4 = "0,2"
                    Case "B" ''Barrar'''
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                    Case "A"
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                End Select
            Case "0,4"
                ' This password check is one of the states the tt4 shortcut skips, so keys reach
                ' it in either mode. B and F both cancel to idle.
                Select Case Key
                    Case "B"
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"
                        pass_usu_depass4 = ""

                    Case "A"
                        ' A match moves to "0,1,2,si" and does not restart Timer5. A mismatch
                        ' shows the error, sets "0,1,2,no" and tTOutFinMis to 10, restarts Timer5
                        ' and exits. The typed buffer is cleared on both outcomes.
                        If pass_usu_depass4 = pass_usu_term4 Then
                            num_menu_term_4 = "0,1,2,si"
                            pass_usu_depass4 = ""

                        Else
                            Tx1 = StringLen20("Password Incorrecto")
                            Tx2 = StringLen20("")
                            ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                            num_menu_term_4 = "0,1,2,no"
                            pass_usu_depass4 = ""
                            tTOutFinMis = 10
                            Timer5.Enabled = True

                            Exit Sub
                        End If
                    Case "F"
                        Timer5.Enabled = True
                        num_menu_term_4 = "0"

                        pass_usu_depass4 = ""
                    Case "D", "C"
                    Case Else

                        ' Keys other than the handled letters are appended and masked with one "*"
                        ' each, as in the other password states.
                        pass_usu_depass4 = pass_usu_depass4 & Key
                        Tx1 = StringLen20("Introduzca Password:")
                        Dim i As Integer
                        Dim Results As String
                        Dim ph As Integer
                        ph = Len(pass_usu_depass4)
                        For i = 1 To ph
                            Results = Results & "*"

                        Next
                        Tx2 = Results
                        ret2 = KBIOMAXctl4.WriteDisplay(Tx1 + Tx2)
                End Select
                ' FIN PROGRAMACION TERMO 1
                '''''
        End Select
        '''''''''''''''''''''''''''''''''
        ''''*****FIN Terminal 1*****''
        '''''''''''''''''''''''''''''''''
    End Sub

End Class
