' Runs the keypad and two-line display of terminal 13 as a state machine whose current state is
' the string held in num_menu_term_13, with each key press handled as one event. Every press first
' stops Timer19 and zeroes timeout_t13 and w13. It then either takes a shortcut path, when tt13
' shows "1" and no typed entry is in progress, or dispatches on the current state and the key.
' Menu screens move down with D and up with C, confirm with A and go back with B, while entry
' states collect keys into the shared fields cod_acc_term_13, id_usu_deID13 and pass_usu_depass13.
' Identification, lookup and clocking are handed to other form methods that read those same shared
' fields, and the state string is set before several of those calls.
Option Strict Off
Option Explicit On
Imports System.Management
Imports System.IO.Ports
Imports System.Security.Permissions
Imports KNet.KNet
Imports System.Net.Mail
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region "códigos de teclas y eventos onKey terminales"

    ''' <summary>
    ''' Handles a single key from the terminal control; Key is compared against one-character values
    ''' such as digits and the letters A to F. Each screen is rebuilt from two lines joined into one
    ''' string and written whole through WriteDisplay, so no branch depends on what was shown
    ''' before.
    ''' </summary>
    Private Sub KBIOMAXctl13_OnKey(ByVal Key As String) Handles KBIOMAXctl13.OnKey
        Dim time_out As Integer
        Dim resultado As Byte
        Dim result As String
        Dim Linea1 As String
        Dim Linea2 As String
        Dim me1 As Integer
        Dim me2 As Integer
        Dim me3 As String
        Dim me4 As String

        ' Any key counts as activity: the counters are zeroed and Timer19 is stopped here. Only
        ' the branches that return the terminal to "0", or that report a refusal or a failed
        ' password, enable the timer again.
        timeout_t13 = 0
        Timer19.Enabled = False
        w13 = 0

        ' Shortcut path: when tt13 reads "1", D, C and every other key are handled here instead of
        ' by the state dispatch. It is skipped in four states that collect typed characters,
        ' "0,4", "0,1,2,1", "0,1,2,2" and "DNI_1", so keys typed during those entries reach their
        ' own handlers below.
        If tt13.Text = "1" And num_menu_term_13 <> "0,4" And num_menu_term_13 <> "0,1,2,1" _
            And num_menu_term_13 <> "0,1,2,2" And num_menu_term_13 <> "DNI_1" Then


            Select Case Key

                Case "D" 'tarjeta DNI"
                    ' DNI entry is offered only when the permitir_dni setting is exactly "1"; any
                    ' other value shows the refusal screen, clears the DNI buffer and returns to
                    ' idle with the timer running.
                    If My.Settings.permitir_dni = "1" Then
                        Dim result5 As String = "Introduzca su DNI"
                        Linea1 = StringLen20(result5)
                        Linea2 = ""
                        ' Starts an empty DNI buffer and switches to "DNI_1". There is no Exit Sub
                        ' on this branch, so execution continues into the state dispatch with
                        ' state "DNI_1" and Key "D". The letter-ignoring case there swallows that
                        ' key, so the D is not added to the buffer.
                        puerta13 = 13
                        DNI_usu_deID13 = ""
                        cod_acc_term_13 = ""
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "DNI_1"
                    Else
                        Dim result5 As String = "    SISTEMA DNI     "
                        Linea1 = StringLen20(result5)
                        result5 = "    NO PERMITIDO    "
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                        cod_acc_term_13 = ""
                        Exit Sub
                    End If

                ' C jumps straight to the numeric ID prompt of the access flow (state "0,1,2,1")
                ' with puerta13 fixed at 13, skipping the door-number step.
                Case "C"
                    result = "Introduzca su ID:"
                    Linea1 = StringLen20(result)
                    Linea2 = ""
                    puerta13 = 13
                    id_usu_deID13 = ""
                    resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_13 = "0,1,2,1"
                    Exit Sub
                ' Any other key starts identification at once for 13. The state is set to "0,1,2"
                ' before the call, the same state the door menu reaches before option 1 is chosen.
                Case Else
                    num_menu_term_13 = "0,1,2"
                    puerta13 = 13
                    iniciar_identificacion_term13(13)
                    Exit Sub
            End Select
        End If
        ' State dispatch: reached when the shortcut path does not apply, or after the permitted
        ' DNI branch, which falls through.
        Select Case num_menu_term_13

            ' DNI entry: A submits, B cancels, C to F are ignored and every other key is appended.
            ' For example, pressing 1, 2 and 3 leaves cod_acc_term_13 as "123" under the prompt.
            Case "DNI_1"
                Select Case Key
                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                        cod_acc_term_13 = ""

                    Case "A"
                        ' An empty buffer is treated like a cancel, so UserIdentify_DNI13 is only
                        ' reached with at least one character typed.
                        If cod_acc_term_13 = "" Then
                            Timer19.Enabled = True
                            num_menu_term_13 = "0"
                            cod_acc_term_13 = ""
                            Exit Sub
                        End If
                        ' The state leaves "DNI_1" before the lookup call, so UserIdentify_DNI13
                        ' runs with the terminal already out of DNI entry.
                        num_menu_term_13 = "0,1,2"
                        UserIdentify_DNI13(cod_acc_term_13)

                    ' These letters fall into an empty case, so they are neither appended nor
                    ' acted on.
                    Case "E", "F", "D", "C"
                    Case Else
                        cod_acc_term_13 = cod_acc_term_13 & Key
                        Dim result5 As String = "Introduzca su DNI"
                        Linea1 = StringLen20(result5)
                        Linea2 = cod_acc_term_13
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                End Select

            ' Idle state: the typed ID and password buffers are cleared on every key before
            ' acting, so a new entry never starts with characters left from a cancelled one.
            Case "0"
                id_usu_deID13 = ""
                pass_usu_depass13 = ""
                Select Case Key

                    ' B at idle keeps the state and only restarts Timer19.
                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"

                    ' A starts identification directly in state "0,2,1", the same state used by
                    ' the fingerprint choice of the clocking submenu.
                    Case "A"
                        num_menu_term_13 = "0,2,1"
                        iniciar_identificacion_term13(13)

                    ' C skips the main menu and goes straight to the "3.1.- Puerta Numero?" prompt
                    ' of the access flow.
                    Case "C"
                        Dim result5 As String = "3.1.- Puerta Numero?"
                        Linea1 = StringLen20(result5)
                        result5 = ""
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,1,1"

                    ' Any other key opens the main menu at its first item. The menu is a list of
                    ' states "0,0", "0,0b", "0,1", "0,2" and "0,3": D moves to the next item, C to
                    ' the previous one, A enters the item and B returns to idle.
                    Case Else

                        Dim result5 As String = ">1.- Incidencia"
                        Linea1 = StringLen20(result5)
                        result5 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,0"
                End Select

            ' First menu item. C only redraws this same screen because there is no item above it.
            Case "0,0"
                Select Case Key

                    Case "C"
                        Dim result5 As String = ">1.- Incidencia"
                        Linea1 = StringLen20(result5)
                        result5 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,0"

                    Case "D"
                        Dim result5 As String = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(result5)
                        result5 = "3.- Acceso"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,0b"

                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"

                    ' A asks for the incident number, and the next key press is taken as that
                    ' number.
                    Case "A"
                        Dim result5 As String = "1.1.- N. Incidencia?"
                        Linea1 = StringLen20(result5)
                        result5 = ""
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,0,1"
                End Select

            ' Incident number entry takes a single key: any key other than A, B, C or F becomes
            ' inci_term13. For example, key "4" shows "Incidencia N. 4", asks for fingerprint or
            ' card and moves to "0,0,2".
            Case "0,0,1"
                Select Case Key

                    Case "B"
                        Dim result5 As String = ">1.- Incidencia"
                        Linea1 = StringLen20(result5)
                        result5 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,0"

                    ' A, C and F are ignored here and leave the state unchanged.
                    Case "A", "C", "F"

                    Case Else
                        Dim result5 As String = "Incidencia N. " & Key
                        Linea1 = StringLen20(result5)
                        result5 = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(result5)
                        inci_term13 = Key
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,0,2"
                End Select
            ' A starts identification for the chosen incident; B abandons it and returns to idle.
            Case "0,0,2"
                Select Case Key

                    Case "A"
                        iniciar_identificacion_term13(13)
                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                End Select
            ' Confirmation step for state "0,0,2,1": A records the clocking for id_usu_term13
            ' converted with Int. If seg_fich13 is "1" afterwards, the state becomes "0,2,2,2,si",
            ' the same state a correct clocking password sets, and the code lookup and welcome
            ' screen follow. The flag is then reset to "0" so the next recording starts clear.
            Case "0,0,2,1"
                Select Case Key

                    Case "A"
                        anotar_fichaje13(Int(id_usu_term13))
                        If seg_fich13 = "1" Then
                            num_menu_term_13 = "0,2,2,2,si"
                            CodeSearch13(id_usu_term13, nom_usu_term13)
                            ShowWelcome13(nom_usu_term13)
                            seg_fich13 = "0"
                        Else


                        End If
                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                End Select


            ' Second menu item, timed incidents. C goes back to the first item, D moves on to
            ' "Acceso", B returns to idle.
            Case "0,0b"
                Select Case Key

                    Case "C"
                        Dim result5 As String = ">1.- Incidencia"
                        Linea1 = StringLen20(result5)
                        result5 = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,0"

                    Case "D"
                        Dim result5 As String = ">3.- Acceso"
                        Linea1 = StringLen20(result5)
                        result5 = "4.- Fichaje"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,1"

                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"

                    ' A asks for the timed incident number.
                    Case "A"
                        Dim result5 As String = "2.1.- N. Incidencia T?"
                        Linea1 = StringLen20(result5)
                        result5 = ""
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,0b,1"
                End Select
            ' Timed incident entry takes one key other than A to F. For example, "2" becomes
            ' inci_term13 and moves to "0,0b,2". B redraws the second menu item.
            Case "0,0b,1"
                Select Case Key

                    Case "B"
                        Dim result5 As String = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(result5)
                        result5 = "3.- Acceso"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,0b"
                    Case "A", "C", "D", "E", "F"
                    Case Else
                        Dim result5 As String = "Incidencia T. N. " & Key
                        Linea1 = StringLen20(result5)
                        result5 = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(result5)
                        inci_term13 = Key
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,0b,2"
                End Select
            ' A starts identification for the timed incident; B abandons it and returns to idle.
            Case "0,0b,2"
                Select Case Key

                    Case "A"
                        iniciar_identificacion_term13(13)

                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                End Select


            ' Recording step for timed incidents. Unlike "0,0,2,1", no flag is checked and the
            ' state is not changed after anotar_fichaje13.
            Case "0,0b,2,1"
                Select Case Key
                    Case "A"
                        anotar_fichaje13(Int(id_usu_term13))
                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                End Select

            ' Third item "Acceso": A asks for a door number, D moves to "Fichaje", C goes back to
            ' the timed-incident item.
            Case "0,1"
                Select Case Key
                    Case "C"
                        Dim result5 As String = ">2.- Incidencia Temporizada"
                        Linea1 = StringLen20(result5)
                        result5 = "3.- Acceso"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,0b"
                    Case "D"
                        Dim result5 As String = ">4.- Fichaje"
                        Linea1 = StringLen20(result5)
                        result5 = "5.- Salir"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,2"
                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                    Case "A"
                        Dim result5 As String = "3.1.- Puerta Numero?"
                        Linea1 = StringLen20(result5)
                        result5 = ""
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,1,1"


                End Select
            ' The door number is a single key. Int(Key) stores it in puerta13, so "7" selects 7
            ' and shows the choice of fingerprint, code or card.
            Case "0,1,1"
                Select Case Key
                    Case "B"
                        Dim result5 As String = ">3.- Acceso"
                        Linea1 = StringLen20(result5)
                        result5 = "4.- Fichaje"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,1"
                    Case "A", "C", "D", "E", "F"

                    Case Else
                        puerta13 = Int(Key)
                        Dim result5 As String = "Puerta N." & Key & " Escoja:"
                        Linea1 = StringLen20(result5)
                        result5 = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,1,2"

                End Select

            ' Method choice for the chosen door. 1 or A starts identification, 2 opens numeric ID
            ' entry, and 3 only shows the card prompt without changing the state.
            Case "0,1,2"
                Select Case Key
                    ' B returns to the door-number prompt, which discards the chosen puerta13
                    ' screen but not the stored value.
                    Case "B"
                        Dim result5 As String = "3.1.- Numero de Puerta?"
                        Linea1 = StringLen20(result5)
                        result5 = ""
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,1,1"


                    Case "1"
                        iniciar_identificacion_term13(13)
                    Case "3"
                        Dim result5 As String = "Pase su tarjeta:"
                        Linea1 = StringLen20(result5)
                        Linea2 = ""
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                    Case "2"
                        Dim result5 As String = "Introduzca su ID:"
                        Linea1 = StringLen20(result5)
                        Linea2 = ""
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,1,2,1"
                    Case "A"
                        iniciar_identificacion_term13(13)
                End Select
            ' ID entry for access: keys build up in id_usu_deID13 and F clears it. B returns to
            ' the method choice, rebuilt from the stored puerta13.
            Case "0,1,2,1"
                Select Case Key
                    Case "B"
                        Dim result5 As String = "Puerta N." & puerta13 & " Escoja:"
                        Linea1 = StringLen20(result5)
                        result5 = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,1,2"
                    Case "A"
                        ' The outcome of the lookup is read back from num_menu_term_13. If the
                        ' state is still not "0" after the call, an empty password prompt follows.
                        ' If it is "0", nothing more is drawn here.
                        obtener_Datos_usuario_por_password13(id_usu_deID13)
                        If num_menu_term_13 <> "0" Then
                            num_menu_term_13 = "0,1,2,2"
                            pass_usu_depass13 = ""
                            Dim result5 As String = "Introduzca Password:"
                            Linea1 = StringLen20(result5)
                            Linea2 = pass_usu_depass13
                            resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        Else

                        End If
                    Case "F"
                        id_usu_deID13 = ""
                        Dim result5 As String = "Introduzca su ID:"
                        Linea1 = StringLen20(result5)
                        Linea2 = id_usu_deID13
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                    Case Else
                        id_usu_deID13 = id_usu_deID13 & Key
                        Dim result5 As String = "Introduzca su ID:"
                        Linea1 = StringLen20(result5)
                        Linea2 = id_usu_deID13
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Password entry for access. B goes back to an empty ID prompt, F clears the typed
            ' password, and other keys are appended and shown masked.
            Case "0,1,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID13 = ""
                        Dim result5 As String = "Introduzca su ID:"
                        Linea1 = StringLen20(result5)
                        Linea2 = id_usu_deID13
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,1,2,1"
                    Case "A"
                        ' The typed buffer must equal pass_usu_term13 exactly. On a match the
                        ' state is set to "0,1,2,2,si" before CodeSearch13 and ShowWelcome13 run.
                        ' On a mismatch the error is shown and the terminal returns to idle with
                        ' Timer19 running.
                        If pass_usu_depass13 = pass_usu_term13 Then
                            num_menu_term_13 = "0,1,2,2,si"
                            CodeSearch13(id_usu_term13, nom_usu_term13)
                            ShowWelcome13(nom_usu_term13)
                        Else
                            Dim result5 As String = "Password Incorrecto"
                            Linea1 = StringLen20(result5)
                            result5 = ""
                            Linea2 = StringLen20(result5)
                            resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_13 = "0"
                            Timer19.Enabled = True
                        End If
                    Case "F"
                        pass_usu_depass13 = ""
                        Dim result5 As String = "Introduzca Password:"
                        Linea1 = StringLen20(result5)
                        Linea2 = pass_usu_depass13
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                    ' me3 is a local that starts empty on every call, so the loop draws one
                    ' asterisk per stored character. For example, after typing 4, 7 and 1 the
                    ' buffer holds "471" and the display shows "***".
                    Case Else
                        pass_usu_depass13 = pass_usu_depass13 & Key
                        Dim result5 As String = "Introduzca Password:"
                        Linea1 = StringLen20(result5)
                        me1 = Len(pass_usu_depass13)
                        For me2 = 1 To me1
                            me3 = me3 & "*"
                        Next
                        Linea2 = me3
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Fourth item "Fichaje": A opens the fingerprint-or-password submenu, C goes back to
            ' "Acceso", D moves to "Salir".
            Case "0,2"
                Select Case Key
                    Case "C"
                        Dim result5 As String = ">3.- Acceso"
                        Linea1 = StringLen20(result5)
                        result5 = "4.- Fichaje"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,1"
                    Case "D"
                        Dim result5 As String = "4.- Fichaje"
                        Linea1 = StringLen20(result5)
                        result5 = ">5.- Salir"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,3"
                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                    Case "A"
                        Dim result5 As String = ">4.1.- Por Huella"
                        Linea1 = StringLen20(result5)
                        result5 = "4.2.- Por Password"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,2,1"

                End Select
            ' Fingerprint option of the clocking submenu. A starts identification with the state
            ' left at "0,2,1"; D moves to the password option and B goes back to the main menu.
            Case "0,2,1"
                Select Case Key
                    Case "D"
                        Dim result5 As String = "4.1.- Por Huella"
                        Linea1 = StringLen20(result5)
                        result5 = ">4.2.- Por Password"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,2,2"
                    Case "B"
                        Dim result5 As String = ">4.- Fichaje"
                        Linea1 = StringLen20(result5)
                        result5 = "5.- Salir"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,2"
                    Case "A"
                        iniciar_identificacion_term13(13)

                End Select
            ' Password option of the clocking submenu. A opens numeric ID entry, C goes up to the
            ' fingerprint option, B returns to the main menu.
            Case "0,2,2"
                Select Case Key
                    Case "C"
                        Dim result5 As String = ">4.1.- Por Huella"
                        Linea1 = StringLen20(result5)
                        result5 = "4.2.- Por Password"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,2,1"
                    Case "B"
                        Dim result5 As String = ">4.- Fichaje"
                        Linea1 = StringLen20(result5)
                        result5 = "5.- Salir"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,2"
                    Case "A"
                        Dim result5 As String = "Introduzca su ID:"
                        Linea1 = StringLen20(result5)
                        Linea2 = ""
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,2,2,1"
                End Select
            ' ID entry for clocking follows the same rules as "0,1,2,1", but a successful lookup
            ' leads to "0,2,2,2" instead.
            Case "0,2,2,1"
                Select Case Key
                    Case "B"
                        Dim result5 As String = "4.1.- Por Huella"
                        Linea1 = StringLen20(result5)
                        result5 = ">4.2.- Por Password"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,2,2"
                    Case "A"
                        ' As in the access flow, only a state other than "0" after the lookup
                        ' opens the password prompt.
                        obtener_Datos_usuario_por_password13(id_usu_deID13)
                        If num_menu_term_13 <> "0" Then
                            num_menu_term_13 = "0,2,2,2"
                            pass_usu_depass13 = ""
                            Dim result5 As String = "Introduzca Password:"
                            Linea1 = StringLen20(result5)
                            Linea2 = pass_usu_depass13
                            resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        Else

                        End If
                    Case "F"
                        id_usu_deID13 = ""
                        Dim result5 As String = "Introduzca su ID:"
                        Linea1 = StringLen20(result5)
                        Linea2 = id_usu_deID13
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                    Case Else

                        id_usu_deID13 = id_usu_deID13 & Key
                        Dim result5 As String = "Introduzca su ID:"
                        Linea1 = StringLen20(result5)
                        Linea2 = id_usu_deID13
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Password entry for clocking. A match sets "0,2,2,2,si" before the code lookup and
            ' welcome screen; a mismatch shows the error and returns to idle.
            Case "0,2,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID13 = ""
                        Dim result5 As String = "Introduzca su ID:"
                        Linea1 = StringLen20(result5)
                        Linea2 = id_usu_deID13
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,2,2,1"
                    Case "A"
                        If pass_usu_depass13 = pass_usu_term13 Then
                            num_menu_term_13 = "0,2,2,2,si"
                            CodeSearch13(id_usu_term13, nom_usu_term13)
                            ShowWelcome13(nom_usu_term13)
                        Else
                            Dim result5 As String = "Password Incorrecto"
                            Linea1 = StringLen20(result5)
                            result5 = ""
                            Linea2 = StringLen20(result5)
                            resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_13 = "0"
                            Timer19.Enabled = True
                        End If
                    Case "F"
                        pass_usu_depass13 = ""
                        Dim result5 As String = "Introduzca Password:"
                        Linea1 = StringLen20(result5)
                        Linea2 = pass_usu_depass13
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                    ' The asterisk mask is rebuilt from the full buffer length on every key, so
                    ' the number of asterisks always equals the number of characters typed.
                    Case Else
                        pass_usu_depass13 = pass_usu_depass13 & Key
                        Dim result5 As String = "Introduzca Password:"
                        Linea1 = StringLen20(result5)
                        me1 = Len(pass_usu_depass13)
                        For me2 = 1 To me1
                            me3 = me3 & "*"
                        Next
                        Linea2 = me3
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Fifth item "Salir": both A and B return to idle. There is no D case because this is
            ' the last item.
            Case "0,3"
                Select Case Key
                    Case "C"
                        Dim result5 As String = ">4.- Fichaje"
                        Linea1 = StringLen20(result5)
                        result5 = "5.- Salir"
                        Linea2 = StringLen20(result5)
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_13 = "0,2"
                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                    Case "A"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                End Select
            ' Password-only entry. It is one of the states the shortcut path skips, so every key
            ' lands here. The buffer is cleared on every outcome except a plain appended key.
            Case "0,4"
                Select Case Key
                    Case "B"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                        pass_usu_depass13 = ""
                    Case "A"
                        ' A match sets "0,1,2,si". A mismatch sets "0,1,2,no", shows the error,
                        ' puts 13 in tTOutFinMis and restarts Timer19, so the result is held in
                        ' the state string rather than returned.
                        If pass_usu_depass13 = pass_usu_term13 Then
                            num_menu_term_13 = "0,1,2,si"
                            pass_usu_depass13 = ""
                        Else
                            Dim result5 As String = "Password Incorrecto"
                            Linea1 = StringLen20(result5)
                            result5 = ""
                            Linea2 = StringLen20(result5)
                            resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_13 = "0,1,2,no"
                            pass_usu_depass13 = ""
                            tTOutFinMis = 13
                            Timer19.Enabled = True
                        End If
                    Case "F"
                        Timer19.Enabled = True
                        num_menu_term_13 = "0"
                        pass_usu_depass13 = ""
                    ' The same masking is done with me4, one asterisk per typed character.
                    Case Else
                        pass_usu_depass13 = pass_usu_depass13 & Key
                        Dim result5 As String = "Introduzca Password:"
                        Linea1 = StringLen20(result5)
                        me1 = Len(pass_usu_depass13)
                        For me2 = 1 To me1
                            me4 = me4 & "*"
                        Next
                        Linea2 = me4
                        resultado = KBIOMAXctl13.WriteDisplay(Linea1 & Linea2)
                End Select
            ' When the shortcut path does not apply, states with no case here, such as those
            ' ending in "si" or "no", ignore the key.
            Case Else
        End Select
    End Sub

#End Region

End Class
