' Turns key presses from keypad terminal 14 into a menu-driven flow for incidents, door access,
' clock-ins and DNI entry, with the current menu position kept in the shared string
' num_menu_term_14. Each key first resets the idle counters and stops Timer20. When tt14.Text is
' "1", a shortcut block sends the key straight to DNI entry, ID entry or identification. Otherwise
' a switch on num_menu_term_14 redraws the two-line display and builds up typed input in shared
' fields (cod_acc_term_14, id_usu_deID14, pass_usu_depass14). It then hands the input to
' UserIdentify_DNI14, iniciar_identificacion_term14, obtener_Datos_usuario_por_password14,
' anotar_fichaje14, CodeSearch14 and ShowWelcome14. Branches that cancel set the state to "0" and
' turn Timer20 back on.
Imports System.Security.Cryptography
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports KIMLib01
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports NITGEN.SDK.NBioBSP
Imports NBioBSPCOMLib
Imports DxVBLib
Imports System.DirectoryServices
Imports KNet.KimKeyBord
Imports System.Management


Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each key arrives as a one-character string. A accepts, B goes back or cancels, C and D
    ''' scroll up and down in menus, and in the entry states F clears the field. Keys a state does
    ''' not match are either ignored or appended as typed input.
    ''' </summary>
    Private Sub KBIOMAXctl14_OnKey(ByVal Key As String) Handles KBIOMAXctl14.OnKey

        ' Every key stops Timer20 and zeroes timeout_t14 and w14. The cancel branches further down
        ' switch Timer20 on again when they return the terminal to state "0".
        timeout_t14 = 0
        Timer20.Enabled = False
        w14 = 0

        Dim resultado As Byte
        ' The display is always written as Linea1 + Linea2 in one WriteDisplay call. Menu lines
        ' pass through StringLen20 first, while typed input on the second line is sent as it is.
        Dim Linea1 As String
        Dim Linea2 As String
        Dim l, b, c, L_pass, L_pass_ As Integer
        Dim tecla, tecla1, tecla2, ter, ter2, tecla3, tecla4, tecla5, tecla6, tecla7, cursor, puls, op, co, op1, ID, Fic, repe, esp1, esp2, esp3, tec8, did As String


        ' The shortcut only applies when tt14.Text is "1" and the terminal is not in one of the
        ' four typing states: password "0,4", ID "0,1,2,1", password "0,1,2,2" and DNI "DNI_1".
        ' Without these exclusions every typed character would restart the flow instead of being
        ' added to the field.
        If tt14.Text = "1" And num_menu_term_14 <> "0,4" And num_menu_term_14 <> "0,1,2,1" And num_menu_term_14 <> "0,1,2,2" And num_menu_term_14 <> "DNI_1" Then


            ' D does not exit. After the new state is set, the same key also runs through the
            ' state switch below. That is why that state ignores it.
            Select Case Key
                Case "D"

                    ' DNI entry opens only when My.Settings.permitir_dni is "1". Both the DNI
                    ' buffer and cod_acc_term_14 are emptied, so state "DNI_1" starts from an
                    ' empty code.
                    If My.Settings.permitir_dni = "1" Then

                        tecla = "Introduzca su DNI"
                        Linea1 = StringLen20(tecla)
                        Linea2 = ""

                        puerta14 = "14"
                        DNI_usu_deID14 = ""
                        cod_acc_term_14 = ""
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "DNI_1"
                    Else
                        ' When DNI entry is disabled, a two-line refusal is shown, the code is
                        ' cleared and the handler leaves at state "0" with Timer20 running.
                        tecla = "    SISTEMA DNI     "
                        Linea1 = StringLen20(tecla)
                        tecla = "    NO PERMITIDO    "
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        Timer20.Enabled = True
                        num_menu_term_14 = "0"
                        cod_acc_term_14 = ""
                        Exit Sub
                    End If

                ' C empties id_usu_deID14 and opens ID entry. The Exit Sub matters: without it the
                ' state switch would handle "C" in "0,1,2,1", where it would be appended to the ID
                ' as typed text.
                Case "C"

                    tecla = "Introduzca su ID:"
                    Linea1 = StringLen20(tecla)
                    Linea2 = ""
                    puerta14 = "14"
                    id_usu_deID14 = ""
                    resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                    num_menu_term_14 = "0,1,2,1"
                    Exit Sub
                ' Every other key, including A, B and digits, skips the menus and starts
                ' identification at once, with the state set to "0,1,2" and puerta14 set to 14.
                Case Else
                    num_menu_term_14 = "0,1,2"
                    puerta14 = 14
                    iniciar_identificacion_term14(14)
                    Exit Sub
            End Select

        End If

        ' The state string records the menu path as comma-separated positions. For example,
        ' "0,2,2,1" means: main menu, item 4 (Fichaje), option 4.2 (Por Password), ID entry.
        ' States ending in "si" or "no" are set by this handler but have no case of their own, so
        ' a key in those states reaches Case Else and does nothing.
        Select Case num_menu_term_14


            ' DNI typing state, entered from the D shortcut.
            Case "DNI_1"

                Select Case Key

                    ' B drops the typed DNI and returns to state "0".
                    Case "B"   ' BORRAR
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"
                        cod_acc_term_14 = ""


                    Case "A"     ' F1 ACCEPT ------------------------------------------------------------------------------------------ F1 ACCEPT


                        ' Accepting an empty code counts as a cancel: the same reset as B, and
                        ' UserIdentify_DNI14 is never called with "".
                        If cod_acc_term_14 = "" Then
                            Timer20.Enabled = True
                            num_menu_term_14 = "0"
                            cod_acc_term_14 = ""
                            Exit Sub
                        End If


                        ' The state moves to "0,1,2" before the call, so the next key is handled
                        ' as a method choice unless UserIdentify_DNI14 sets a different state.
                        num_menu_term_14 = "0,1,2"
                        UserIdentify_DNI14(cod_acc_term_14)


                    ' F, E, D and C are swallowed, so only the remaining keys become part of the
                    ' DNI.
                    Case "F"

                    Case "E"

                    Case "D"

                    Case "C"

                    Case Else

                        ' Each accepted key is appended and the whole code is redrawn unpadded on
                        ' the second line. Typing 1, 2, 3 shows "123".
                        cod_acc_term_14 = cod_acc_term_14 + Key
                        tecla = "Introduzca su DNI"
                        Linea1 = StringLen20(tecla)
                        Linea2 = cod_acc_term_14
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)
                End Select

            Case "0"
                ' Both credential buffers are emptied on every key in the idle state, so
                ' half-typed ID or password text never carries into a new flow.
                id_usu_deID14 = ""
                pass_usu_depass14 = ""

                Select Case Key

                    Case "B"   ' BORRAR
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"


                    ' A skips the menu and starts fingerprint identification with the state of
                    ' option 4.1.
                    Case "A"
                        num_menu_term_14 = "0,2,1"

                        iniciar_identificacion_term14(14)

                    ' C jumps straight to the door-number prompt, the same screen that option 3
                    ' opens.
                    Case "C"
                        tecla = "3.1.- Puerta Numero?"
                        Linea1 = StringLen20(tecla)
                        tecla = ""
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_14 = "0,1,1"
                    ' Any other key opens the main menu at item 1. ">" marks the highlighted item,
                    ' and each state "0,0", "0,0b", "0,1", "0,2" and "0,3" stands for one
                    ' highlighted item from 1 to 5.
                    Case Else

                        tecla = ">1.- Incidencia"
                        Linea1 = StringLen20(tecla)
                        tecla = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)


                        num_menu_term_14 = "0,0"
                End Select
            Case "0,0"
                Select Case Key

                    ' Item 1 is the top, so C only redraws the same screen.
                    Case "C"
                        tecla = ">1.- Incidencia"
                        Linea1 = StringLen20(tecla)
                        tecla = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)


                        num_menu_term_14 = "0,0"
                    Case "D"
                        tecla = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(tecla)
                        tecla = "3.- Acceso"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,0b"

                    Case "B"    ' BORRAR
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"


                    ' A on item 1 asks for the incident number.
                    Case "A"

                        tecla = "1.1.- N. Incidencia?"
                        Linea1 = StringLen20(tecla)
                        tecla = ""
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,0,1"

                End Select
            ' Incident number entry for an untimed incident.
            Case "0,0,1"
                Select Case Key


                    Case "B"     ' BORRAR
                        tecla = ">1.- Incidencia"
                        Linea1 = StringLen20(tecla)
                        tecla = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,0"


                    ' A, C and F are ignored. D and E are not in this list, so they are taken as
                    ' an incident number just like a digit.
                    Case "A"
                        Exit Sub

                    Case "C"
                        Exit Sub

                    Case "F"
                        Exit Sub

                    Case Else
                        ' The incident number is a single key. It is stored in inci_term14 and the
                        ' terminal then waits for fingerprint or card; key 7 shows "Incidencia N.
                        ' 7".
                        tecla = "Incidencia N. " + Key
                        Linea1 = StringLen20(tecla)
                        tecla = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(tecla)
                        inci_term14 = Key
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,0,2"
                End Select
            ' A starts identification and B cancels. Other keys are ignored while waiting.
            Case "0,0,2"
                Select Case Key


                    Case "A"
                        iniciar_identificacion_term14(14)
                    Case "B"
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"
                End Select

            Case "0,0,2,1"

                Select Case Key

                    Case "A"
                        ' Int turns id_usu_term14 into a whole number before the record is made. A
                        ' value that cannot be read as a number makes the conversion throw.
                        anotar_fichaje14(Int(id_usu_term14))

                        ' seg_fich14 = "1" after recording leads to the welcome screen.
                        ' CodeSearch14 runs before ShowWelcome14, both receive nom_usu_term14, and
                        ' the flag is then set back to "0" so the next record starts unflagged.
                        If seg_fich14 = "1" Then
                            num_menu_term_14 = "0,2,2,2,si"

                            CodeSearch14(id_usu_term14, nom_usu_term14)
                            ShowWelcome14(nom_usu_term14)
                            seg_fich14 = "0"
                        Else

                        End If

                    Case "B"
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"

                End Select


            ' Item 2 (timed incident) is highlighted.
            Case "0,0b"
                Select Case Key

                    Case "C"
                        tecla = ">1.- Incidencia"
                        Linea1 = StringLen20(tecla)
                        tecla = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)


                        num_menu_term_14 = "0,0"
                    Case "D"
                        tecla = ">3.- Acceso"
                        Linea1 = StringLen20(tecla)
                        tecla = "4.- Fichaje"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)


                        num_menu_term_14 = "0,1"

                    Case "B"    ' BORRAR
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"


                    ' A on item 2 asks for the timed incident number.
                    Case "A"

                        tecla = "2.1.- N. Incidencia T?"
                        Linea1 = StringLen20(tecla)
                        tecla = ""
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,0b,1"


                End Select
            ' Timed incident number entry. Unlike the untimed state, E is ignored here along with
            ' A, C, D and F.
            Case "0,0b,1"
                Select Case Key


                    Case "B"
                        tecla = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(tecla)
                        tecla = "3.- Acceso"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,0b"

                    Case "A", "C", "D", "E", "F"
                    Case Else
                        tecla = "Incidencia T. N. " + Key
                        Linea1 = StringLen20(tecla)
                        tecla = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(tecla)
                        ' The key goes into the same inci_term14 as the untimed incident; only the
                        ' next state "0,0b,2" tells the two apart.
                        inci_term14 = Key
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,0b,2"
                End Select
            ' Waiting for identification for a timed incident: A starts it, B cancels.
            Case "0,0b,2"
                Select Case Key


                    Case "A"
                        iniciar_identificacion_term14(14)
                    Case "B"
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"
                End Select

            Case "0,0b,2,1"

                Select Case Key

                    Case "A"
                        ' Recording here neither checks seg_fich14 nor changes the state, so the
                        ' terminal stays in "0,0b,2,1" afterwards.
                        anotar_fichaje14(Int(id_usu_term14))


                    Case "B"
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"


                End Select


            ' Item 3 (Acceso) is highlighted.
            Case "0,1"
                Select Case Key
                    Case "C"
                        tecla = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(tecla)
                        tecla = "3.- Acceso"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,0b"

                    Case "D"
                        tecla = ">4.- Fichaje"
                        Linea1 = StringLen20(tecla)
                        tecla = "5.- Salir"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,2"

                    Case "B"    ' BORRAR
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"


                    Case "A"
                        tecla = "3.1.- Puerta Numero?"
                        Linea1 = StringLen20(tecla)
                        tecla = ""
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_14 = "0,1,1"


                End Select
            ' Door number entry. B goes back to item 3, and A and C through F leave without any
            ' change.
            Case "0,1,1"

                Select Case Key


                    Case "B"
                        tecla = ">3.- Acceso"
                        Linea1 = StringLen20(tecla)
                        tecla = "4.- Fichaje"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,1"


                    Case "A"
                        Exit Sub

                    Case "C"
                        Exit Sub

                    Case "D", "E", "F"
                        Exit Sub

                    ' The door number is one key, so only doors 0 to 9 can be picked.
                    Case Else
                        ' Int turns the digit key into the door number stored in puerta14, and the
                        ' next screen offers 1 fingerprint, 2 code or 3 card.
                        puerta14 = Int(Key)
                        tecla = "Puerta N." + Key + " Escoja:"
                        Linea1 = StringLen20(tecla)
                        tecla = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,1,2"
                End Select

            ' Choosing how to identify for the selected door.
            Case "0,1,2"

                Select Case Key


                    ' B goes back to the door-number prompt.
                    Case "B"
                        tecla = "3.1.- Numero de Puerta?"
                        Linea1 = StringLen20(tecla)
                        tecla = ""
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,1,1"

                    Case "1"
                        iniciar_identificacion_term14(14)

                    ' Choosing 3 only shows the card prompt. The state stays "0,1,2", so the next
                    ' key is still read as a method choice.
                    Case "3"
                        tecla = "Pase su tarjeta:"
                        Linea1 = StringLen20(tecla)
                        Linea2 = ""
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                    ' Choosing 2 opens ID entry. From here the flow continues to password entry
                    ' "0,1,2,2".
                    Case "2"

                        tecla = "Introduzca su ID:"
                        Linea1 = StringLen20(tecla)
                        Linea2 = ""
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)
                        num_menu_term_14 = "0,1,2,1"

                    ' A behaves like choice 1 and starts fingerprint identification.
                    Case "A"
                        iniciar_identificacion_term14(14)

                End Select
            Case "0,1,2,1"

                Select Case Key

                    Case "B"
                        ' & is used here so puerta14 can be joined to the text whether it holds a
                        ' number or a string.
                        tecla = "Puerta N." & puerta14 & " Escoja:"
                        Linea1 = StringLen20(tecla)
                        tecla = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,1,2"
                    Case "A"

                        ' The lookup result is read back from num_menu_term_14. If it is left at
                        ' "0", nothing more happens here. Otherwise the password prompt opens with
                        ' an empty buffer.
                        obtener_Datos_usuario_por_password14(id_usu_deID14)

                        If num_menu_term_14 <> "0" Then

                            num_menu_term_14 = "0,1,2,2"
                            pass_usu_depass14 = ""

                            tecla = "Introduzca Password:"
                            Linea1 = StringLen20(tecla)
                            Linea2 = pass_usu_depass14
                            resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)


                        Else

                        End If

                    ' F clears the typed ID and shows an empty second line, staying in ID entry.
                    Case "F"
                        id_usu_deID14 = ""
                        tecla = "Introduzca su ID:"
                        Linea1 = StringLen20(tecla)
                        Linea2 = id_usu_deID14
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                    Case Else
                        ' Every key except A, B and F, including C, D and E, is appended to the ID
                        ' and shown in clear.
                        id_usu_deID14 = id_usu_deID14 + Key
                        tecla = "Introduzca su ID:"
                        Linea1 = StringLen20(tecla)
                        Linea2 = id_usu_deID14
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)
                End Select

                ' ++++++++++++++++++++++++++++++++++++++++++++++ LOGIN ++++++++++++++++++++++++++++++++++++++++++++++++++

            Case "0,1,2,2"


                Select Case Key

                    ' B goes back to ID entry and clears the ID. The password buffer is left as it
                    ' is until the next successful A in ID entry empties it.
                    Case "B"
                        ' ID


                        id_usu_deID14 = ""
                        tecla = "Introduzca su ID:"
                        Linea1 = StringLen20(tecla)
                        Linea2 = id_usu_deID14
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,1,2,1"

                    Case "A"


                        ' The typed password is compared with pass_usu_term14 as a plain,
                        ' case-sensitive string. On a match, CodeSearch14 and then ShowWelcome14
                        ' run for the user in id_usu_term14 and nom_usu_term14.
                        If pass_usu_depass14 = pass_usu_term14 Then

                            num_menu_term_14 = "0,1,2,2,si"

                            CodeSearch14(id_usu_term14, nom_usu_term14)

                            ShowWelcome14(nom_usu_term14)
                        Else
                            ' On a wrong password the typed text is not cleared here, but state
                            ' "0" empties it on the next key.
                            tecla = "Password Incorrecto"
                            Linea1 = StringLen20(tecla)
                            tecla = ""
                            Linea2 = StringLen20(tecla)
                            resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                            num_menu_term_14 = "0"

                            Timer20.Enabled = True

                        End If

                    ' F clears the password and shows an empty second line, staying in password
                    ' entry.
                    Case "F"
                        pass_usu_depass14 = ""

                        tecla = "Introduzca Password:"
                        Linea1 = StringLen20(tecla)
                        Linea2 = pass_usu_depass14
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                    Case Else
                        pass_usu_depass14 = pass_usu_depass14 + Key
                        tecla = "Introduzca Password:"
                        Linea1 = StringLen20(tecla)

                        ' Linea2 is a fresh local on each call, so the mask is rebuilt from the full
                        ' length every time. For example, "1234" gives "****".
                        L_pass_ = Len(pass_usu_depass14)

                        For L_pass = 1 To L_pass_
                            Linea2 = Linea2 + "*"

                        Next

                        Linea2 = Linea2
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)
                End Select
            ' Item 4 (Fichaje) is highlighted.
            Case "0,2"
                Select Case Key

                    Case "C"
                        tecla = ">3.- Acceso"
                        Linea1 = StringLen20(tecla)
                        tecla = "4.- Fichaje"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,1"

                    Case "D"
                        tecla = "4.- Fichaje"
                        Linea1 = StringLen20(tecla)
                        tecla = ">5.- Salir"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,3"
                    Case "B"    ' BORRAR
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"

                    ' A opens the clock-in submenu with option 4.1 (fingerprint) highlighted.
                    Case "A"

                        tecla = ">4.1.- Por Huella"
                        Linea1 = StringLen20(tecla)
                        tecla = "4.2.- Por Password"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,2,1"

                End Select


            ' Option 4.1 is highlighted. D moves to 4.2, B goes back to item 4, and A starts
            ' fingerprint identification. C has no case here because 4.1 is the top of the
            ' submenu.
            Case "0,2,1"

                Select Case Key
                    Case "D"
                        tecla = "4.1.- Por Huella"
                        Linea1 = StringLen20(tecla)
                        tecla = ">4.2.- Por Password"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,2,2"
                    Case "B"
                        tecla = ">4.- Fichaje"
                        Linea1 = StringLen20(tecla)
                        tecla = "5.- Salir"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,2"
                    Case "A"
                        iniciar_identificacion_term14(14)
                End Select

            ' Option 4.2 is highlighted. C moves up, B goes back to item 4, and A opens ID entry
            ' for a password clock-in.
            Case "0,2,2"

                Select Case Key

                    Case "C"
                        tecla = ">4.1.- Por Huella"
                        Linea1 = StringLen20(tecla)
                        tecla = "4.2.- Por Password"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,2,1"
                    Case "B"
                        tecla = ">4.- Fichaje"
                        Linea1 = StringLen20(tecla)
                        tecla = "5.- Salir"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,2"

                    Case "A"
                        tecla = "Introduzca su ID:"
                        Linea1 = StringLen20(tecla)
                        Linea2 = ""
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,2,2,1"


                End Select

            ' Same ID entry as "0,1,2,1", except that B returns to the 4.2 menu and success leads
            ' to password state "0,2,2,2".
            Case "0,2,2,1"

                Select Case Key

                    Case "B"
                        tecla = "4.1.- Por Huella"
                        Linea1 = StringLen20(tecla)
                        tecla = ">4.2.- Por Password"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,2,2"
                    Case "A"

                        obtener_Datos_usuario_por_password14(id_usu_deID14)

                        If num_menu_term_14 <> "0" Then

                            num_menu_term_14 = "0,2,2,2"
                            pass_usu_depass14 = ""
                            tecla = "Introduzca Password:"
                            Linea1 = StringLen20(tecla)
                            Linea2 = pass_usu_depass14
                            resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)


                        Else

                        End If

                    Case "F"
                        id_usu_deID14 = ""
                        tecla = "Introduzca su ID:"
                        Linea1 = StringLen20(tecla)
                        Linea2 = id_usu_deID14
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                    Case Else
                        id_usu_deID14 = id_usu_deID14 + Key
                        tecla = "Introduzca su ID:"
                        Linea1 = StringLen20(tecla)
                        Linea2 = id_usu_deID14
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)
                End Select

            ' Same password check as "0,1,2,2", except that success sets "0,2,2,2,si", the same
            ' end state the incident clock-in uses.
            Case "0,2,2,2" ' LOGIN

                Select Case Key
                    Case "B"
                        ' ID

                        id_usu_deID14 = ""
                        tecla = "Introduzca su ID:"
                        Linea1 = StringLen20(tecla)
                        Linea2 = id_usu_deID14
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,2,2,1"

                    Case "A"


                        If pass_usu_depass14 = pass_usu_term14 Then

                            num_menu_term_14 = "0,2,2,2,si"

                            CodeSearch14(id_usu_term14, nom_usu_term14)

                            ShowWelcome14(nom_usu_term14)
                        Else
                            tecla = "Password Incorrecto"
                            Linea1 = StringLen20(tecla)
                            tecla = ""
                            Linea2 = StringLen20(tecla)
                            resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                            num_menu_term_14 = "0"

                            Timer20.Enabled = True

                        End If

                    Case "F"
                        pass_usu_depass14 = ""

                        tecla = "Introduzca Password:"
                        Linea1 = StringLen20(tecla)
                        Linea2 = pass_usu_depass14
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                    Case Else
                        ' The mask is rebuilt from the full length each time, as in the other
                        ' password states.
                        pass_usu_depass14 = pass_usu_depass14 + Key
                        tecla = "Introduzca Password:"
                        Linea1 = StringLen20(tecla)

                        L_pass_ = Len(pass_usu_depass14)

                        For L_pass = 1 To L_pass_
                            Linea2 = Linea2 + "*"

                        Next

                        Linea2 = Linea2
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)
                End Select
            ' Item 5 (Salir) is highlighted. A and B both leave to state "0" with Timer20 on. D
            ' has no case because this is the last item.
            Case "0,3"

                Select Case Key

                    Case "C"
                        tecla = ">4.- Fichaje"
                        Linea1 = StringLen20(tecla)
                        tecla = "5.- Salir"
                        Linea2 = StringLen20(tecla)
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        num_menu_term_14 = "0,2"

                    Case "B"
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"

                    Case "A"
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"


                End Select
            ' Password-only state, which no branch in this handler sets. The outer shortcut skips
            ' it so that typed keys reach this state.
            Case "0,4"

                Select Case Key

                    Case "B"
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"
                        pass_usu_depass14 = ""

                    Case "A"

                        ' On a match the state becomes "0,1,2,si". On a mismatch it becomes
                        ' "0,1,2,no", tTOutFinMis is set to 14 and Timer20 is started. Both paths
                        ' empty the password buffer.
                        If pass_usu_depass14 = pass_usu_term14 Then
                            num_menu_term_14 = "0,1,2,si"
                            pass_usu_depass14 = ""
                        Else
                            tecla = "Password Incorrecto"
                            Linea1 = StringLen20(tecla)
                            tecla = ""
                            Linea2 = StringLen20(tecla)
                            resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)
                            num_menu_term_14 = "0,1,2,no"


                            pass_usu_depass14 = ""
                            tTOutFinMis = 14
                            Timer20.Enabled = True

                        End If
                    ' Unlike the other password states, F here cancels the whole step back to "0"
                    ' instead of only clearing the field.
                    Case "F"
                        Timer20.Enabled = True
                        num_menu_term_14 = "0"
                        pass_usu_depass14 = ""
                    Case Else
                        ' Keys other than A, B and F are appended and shown as one "*" each, so
                        ' three keys show "***".
                        pass_usu_depass14 = pass_usu_depass14 + Key
                        tecla = "Introduzca Password:"
                        Linea1 = StringLen20(tecla)

                        L_pass_ = Len(pass_usu_depass14)

                        For L_pass = 1 To L_pass_
                            Linea2 = Linea2 + "*"

                        Next

                        Linea2 = Linea2
                        resultado = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)
                End Select

            ' Unknown states, including the "si" and "no" end states, ignore the key.
            Case Else

        End Select


    End Sub


End Class
