' Handles key presses from the second KBIOMAX terminal by running a menu state machine whose
' current state is the string num_menu_term_2, and writes each screen to the terminal's display as
' two lines. Its paths cover reporting an incident, reporting a timed incident, door access by
' fingerprint, ID plus password or card, clocking in by fingerprint or password, and entering a
' DNI. Typed input collects in form fields such as id_usu_deID2, pass_usu_depass2, cod_acc_term_2
' and inci_term2. Identification is started through iniciar_identificacion_term2 or
' UserIdentify_DNI2, and a correct password leads to CodeSearch2 and ShowWelcome2. Each key first
' passes a shortcut block and then, unless that block exits, the state switch, so one key can be
' handled twice.
Imports System.Web.Mail
Imports System.Drawing.Color
Imports MySql.Data.MySqlClient
Imports NBioBSPCOMLib
Imports NITGEN.SDK.NBioBSP
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Management
Imports System.IO.Ports

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per key, with Key as a one-character string. Digits are used as data, A
    ''' confirms, B goes back or cancels, C and D move through menu items, and F clears the current
    ''' entry in most input states. Each screen is two lines passed through StringLen20 and joined
    ''' into one WriteDisplay call.
    ''' </summary>
    Private Sub KBIOMAXctl2_OnKey(ByVal Key As String) Handles KBIOMAXctl2.OnKey
        Dim resultado As Byte
        Dim Linea1, Linea2 As String
        ' Every key stops Timer3 and zeroes w2 and timeout_t2, so whatever they count starts over
        ' on each press. Branches that return to state "0" turn Timer3 back on.
        Timer3.Enabled = False
        w2 = 0
        timeout_t2 = 0
        ' When tt2.Text is "1", the key is taken as a shortcut in every state except the four
        ' data-entry states listed here. Those four are excluded so their digits reach the buffers
        ' below instead of being redirected. In any other state, menu screens included, the
        ' shortcut wins.
        If (tt2.Text = "1") And num_menu_term_2 <> "0,4" And num_menu_term_2 <> "0,1,2,1" And num_menu_term_2 <> "0,1,2,2" And num_menu_term_2 <> "DNI_1" Then
            Select Case Key
                Case "D"
                    ' DNI entry is offered only when the permitir_dni setting is "1". Any other
                    ' value shows a refusal and returns to idle.
                    Select Case My.Settings.permitir_dni

                        Case "1"
                            Dim UnaCadena = "Introduzca su DNI"
                            Linea1 = StringLen20(UnaCadena)
                            Linea2 = ""

                            ' Shortcut paths always use door 2. The door number is asked for only
                            ' on the menu path through state "0,1,1".
                            puerta2 = 2
                            ' Both buffers are cleared so digits from an earlier attempt are not
                            ' sent with the new DNI.
                            DNI_usu_deID2 = ""
                            cod_acc_term_2 = ""

                            resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                            ' The second Select still runs for this same "D". In state "DNI_1" the
                            ' "D" case is empty, so the key is not appended to the DNI.
                            num_menu_term_2 = "DNI_1"
                        Case Else
                            Dim UnaCadena As String = "    SISTEMA DNI     "
                            Linea1 = StringLen20(UnaCadena)
                            UnaCadena = "    NO PERMITIDO    "
                            Linea2 = StringLen20(UnaCadena)

                            resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                            Timer3.Enabled = True
                            num_menu_term_2 = "0"
                            cod_acc_term_2 = ""
                            ' Without this exit, the second Select would see state "0" and a "D"
                            ' key, open the main menu and overwrite the refusal message.
                            Exit Sub

                    End Select

                ' After this branch the second Select runs in state "0,1,2,1", where "C" has an
                ' empty case, so the shortcut key is not added to the ID.
                Case "C"
                    Dim UnaCadena = "Introduzca su ID:"
                    Linea1 = StringLen20(UnaCadena)
                    Linea2 = ""
                    puerta2 = 2

                    id_usu_deID2 = ""
                    resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_2 = "0,1,2,1"

                ' Any other key starts fingerprint identification straight away for door 2.
                Case Else
                    num_menu_term_2 = "0,1,2"
                    puerta2 = 2
                    iniciar_identificacion_term2(2)
                    ' The exit stops the key from being handled again in state "0,1,2". There the
                    ' digit "1" would start identification a second time.
                    Exit Sub

            End Select

        End If

        ' The main state switch. Menu states are named by their path: "0" is idle, "0,0" to "0,3"
        ' are main-menu items with the cursor on them, and each extra ",n" is one level deeper.
        Select Case num_menu_term_2

            ' Collecting a DNI in cod_acc_term_2. B cancels, A submits, and the letters C to F are
            ' ignored.
            Case "DNI_1"
                Select Case Key

                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"
                        cod_acc_term_2 = ""

                    Case "A"

                        ' Confirming with nothing typed is treated as a cancel and returns to
                        ' idle.
                        If cod_acc_term_2 = "" Then
                            Timer3.Enabled = True
                            num_menu_term_2 = "0"
                            cod_acc_term_2 = ""
                            Exit Sub
                        End If
                        ' The state is set before the lookup, so the DNI path continues as a
                        ' door-access identification in state "0,1,2".
                        num_menu_term_2 = "0,1,2"
                        UserIdentify_DNI2(cod_acc_term_2)

                    ' These empty cases keep letter keys out of the DNI buffer. D and C also
                    ' absorb the shortcut key that opened this state.
                    Case "F"

                    Case "E"

                    Case "D"

                    Case "C"

                    Case Else
                        ' Digits are appended in order and the whole buffer is shown on line two.
                        ' For example, pressing 1, 2 and 3 displays "123".
                        cod_acc_term_2 = cod_acc_term_2 + Key

                        Dim UnaCadena = "Introduzca su DNI"
                        Linea1 = StringLen20(UnaCadena)
                        Linea2 = cod_acc_term_2
                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)


                End Select

            ' Idle. Any half-typed ID or password is dropped when the next key arrives.
            Case "0"
                id_usu_deID2 = ""
                pass_usu_depass2 = ""

                Select Case Key
                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"

                    ' From idle, A starts fingerprint identification in the
                    ' clock-in-by-fingerprint state "0,2,1", skipping the menu.
                    Case "A"
                        num_menu_term_2 = "0,2,1"

                        iniciar_identificacion_term2(2)


                    ' From idle, C jumps straight to the door-number prompt of the Access item.
                    Case "C"
                        Dim UnaCadena As String = "3.1.- Puerta Numero?"


                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = ""
                        Linea2 = StringLen20(UnaCadena)


                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,1,1"
                    ' Any other key opens the main menu with item 1 highlighted. The ">" marks the
                    ' cursor line.
                    Case Else

                        Dim UnaCadena = ">1.- Incidencia"
                        Linea1 = StringLen20(UnaCadena)
                        UnaCadena = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,0"

                End Select

            ' Item 1 is the first item, so C redraws the same screen. D moves to item 2, A opens
            ' item 1, and B returns to idle.
            Case "0,0"

                Select Case Key
                    Case "C"
                        Dim UnaCadena As String = ">1.- Incidencia"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,0"
                    Case "D"
                        Dim UnaCadena As String = ">2.- Incidencia Temporizada"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "3.- Acceso"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,0b"
                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"
                    ' Incident reporting asks for the incident number next.
                    Case "A"
                        Dim UnaCadena As String = "1.1.- N. Incidencia?"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = ""
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,0,1"

                End Select
            ' Waiting for the incident number. B returns to the menu, and the listed letters are
            ' ignored.
            Case "0,0,1"

                Select Case Key

                    Case "B"
                        Dim UnaCadena As String = ">1.- Incidencia"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,0"
                    Case "A"
                    Case "D"
                    Case "C"
                    Case "F"

                    ' The number is a single key. The first digit pressed is taken as the whole
                    ' incident number and the state moves on at once.
                    Case Else
                        Dim UnaCadena As String = "Incidencia N. " & Key

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(UnaCadena)

                        ' inci_term2 keeps the incident number until the user is identified.
                        inci_term2 = Key

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,0,2"

                End Select

            ' Waiting for the user. A starts identification and B abandons the incident.
            Case "0,0,2"

                Select Case Key
                    Case "A"
                        iniciar_identificacion_term2(2)
                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"
                End Select

            ' In this state, A records the entry for id_usu_term2 through anotar_fichaje2. Int
            ' truncates the value to a whole number first.
            Case "0,0,2,1"

                Select Case Key
                    Case "A"

                        anotar_fichaje2(Int(id_usu_term2))

                        ' Only when seg_fich2 is "1" after recording does the terminal show the
                        ' welcome and move to "0,2,2,2,si". The flag is then reset to "0" so it
                        ' does not carry into the next entry.
                        If seg_fich2 = "1" Then
                            num_menu_term_2 = "0,2,2,2,si"
                            CodeSearch2(id_usu_term2, nom_usu_term2)
                            ShowWelcome2(nom_usu_term2)
                            seg_fich2 = "0"
                        Else

                        End If
                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"

                End Select


            ' Item 2 (timed incident) is highlighted. C goes up to item 1 and D goes down to item
            ' 3.
            Case "0,0b"
                Select Case Key
                    Case "C"
                        Dim UnaCadena As String = ">1.- Incidencia"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "2.- Incidencia Temporizada"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,0"
                    Case "D"
                        Dim UnaCadena As String = ">3.- Acceso"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "4.- Fichaje"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,1"
                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"
                    Case "A"
                        Dim UnaCadena As String = "2.1.- N. Incidencia T?"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = ""
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,0b,1"
                End Select
            ' Waiting for the timed-incident number. It follows the same single-key rule as the
            ' normal incident number.
            Case "0,0b,1"

                Select Case Key
                    Case "B"
                        Dim UnaCadena As String = ">2.- Incidencia Temporizada"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "3.- Acceso"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,0b"
                    ' The other letter keys are ignored; a digit is the timed incident number.
                    Case "A", "C", "D", "E", "F"
                    Case Else
                        Dim UnaCadena As String = "Incidencia T. N. " & Key

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "Ponga huella o Tarjeta"
                        Linea2 = StringLen20(UnaCadena)

                        inci_term2 = Key

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,0b,2"
                End Select
            ' Waiting for identification for the timed incident. A starts it and B cancels.
            Case "0,0b,2"

                Select Case Key
                    Case "A"
                        iniciar_identificacion_term2(2)
                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"
                End Select
            ' Unlike "0,0,2,1", A here records the entry without checking seg_fich2 and leaves the
            ' state unchanged.
            Case "0,0b,2,1"

                Select Case Key
                    Case "A"
                        anotar_fichaje2(Int(id_usu_term2))

                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"
                End Select
            ' Item 3 (Access) is highlighted. A asks for a door number, and D moves to item 4.
            Case "0,1"
                Select Case Key
                    Case "C"
                        Dim UnaCadena As String = ">2.- Incidencia Temporizada"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "3.- Acceso"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,0b"
                    Case "D"
                        Dim UnaCadena As String = ">4.- Fichaje"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "5.- Salir"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,2"
                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"
                    Case "A"
                        Dim UnaCadena = "3.1.- Puerta Numero?"
                        Linea1 = StringLen20(UnaCadena)
                        UnaCadena = ""
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,1,1"
                End Select
            ' Waiting for the door number. Letters are ignored, and the first other key becomes
            ' the door.
            Case "0,1,1"

                Select Case Key
                    Case "B"
                        Dim UnaCadena As String = ">3.- Acceso"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "4.- Fichaje"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,1"
                    Case "A"
                    Case "C"
                    Case "F"
                    Case "D"
                    Case "E"
                    Case Else
                        ' Int converts the key text to the door number. Pressing "3" sets puerta2
                        ' to 3 and shows "Puerta N.3 Escoja:".
                        puerta2 = Int(Key)


                        Dim UnaCadena As String = "Puerta N." & Key & " Escoja:"
                        Linea1 = StringLen20(UnaCadena)
                        UnaCadena = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(UnaCadena)
                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,1,2"

                End Select
            ' Choosing how to open the chosen door: 1 is fingerprint, 2 is ID plus password, and 3
            ' is card. A behaves like 1.
            Case "0,1,2"
                Select Case Key
                    Case "B"

                        Dim UnaCadena As String = "3.1.- Numero de Puerta?"

                        Linea1 = StringLen20(UnaCadena)
                        UnaCadena = ""

                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,1,1"
                    Case "1"
                        iniciar_identificacion_term2(2)
                    ' The card choice only changes the prompt. The state stays "0,1,2", so further
                    ' keys are still read as a method choice.
                    Case "3"
                        Dim UnaCadena As String = "Pase su tarjeta:"
                        Linea1 = StringLen20(UnaCadena)
                        Linea2 = ""
                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                    Case "2"
                        Dim UnaCadena = "Introduzca su ID:"
                        Linea1 = StringLen20(UnaCadena)
                        Linea2 = ""

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,1,2,1"

                    Case "A"
                        iniciar_identificacion_term2(2)

                End Select
            ' Collecting the user ID for door access. A looks the user up, F clears the entry, and
            ' B returns to the method choice.
            Case "0,1,2,1"
                Select Case Key
                    Case "B"
                        ' The door chosen earlier is read back from puerta2, so the screen shows
                        ' the same number.
                        Dim UnaCadena As String = "Puerta N." & puerta2 & " Escoja:"
                        Linea1 = StringLen20(UnaCadena)
                        UnaCadena = "1.Hue 2.Cod 3.Tarj"
                        Linea2 = StringLen20(UnaCadena)
                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,1,2"
                    Case "A"

                        ' The lookup may change num_menu_term_2. If it is "0" afterwards, this is
                        ' taken as a failed lookup and no password prompt appears.
                        obtener_Datos_usuario_por_password2(id_usu_deID2)
                        If num_menu_term_2 <> "0" Then

                            num_menu_term_2 = "0,1,2,2"

                            pass_usu_depass2 = ""

                            Dim UnaCadena As String = "Introduzca Password:"
                            Linea1 = StringLen20(UnaCadena)

                            Linea2 = pass_usu_depass2

                            resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)

                        Else

                        End If

                    Case "F"
                        id_usu_deID2 = ""
                        Dim UnaCadena As String = "Introduzca su ID:"
                        Linea1 = StringLen20(UnaCadena)

                        Linea2 = id_usu_deID2

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                    Case "D"
                    Case "C"
                    ' Other keys are appended to the ID, and the buffer is shown as typed.
                    Case Else


                        id_usu_deID2 = id_usu_deID2 + Key

                        Dim UnaCadena As String = "Introduzca su ID:"
                        Linea1 = StringLen20(UnaCadena)

                        Linea2 = id_usu_deID2
                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)

                End Select
            ' Collecting the password for door access. B goes back to ID entry with the ID
            ' cleared.
            Case "0,1,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID2 = ""

                        Dim UnaCadena As String = "Introduzca su ID:"
                        Linea1 = StringLen20(UnaCadena)

                        Linea2 = id_usu_deID2
                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)

                        num_menu_term_2 = "0,1,2,1"
                    Case "A"

                        ' The typed password must exactly equal pass_usu_term2, which is the value
                        ' the lookup left for this user.
                        If pass_usu_depass2 = pass_usu_term2 Then
                            num_menu_term_2 = "0,1,2,2,si"
                            CodeSearch2(id_usu_term2, nom_usu_term2)

                            ShowWelcome2(nom_usu_term2)

                        Else
                            ' A wrong password shows a message and returns to idle with Timer3
                            ' running. The user must start again from the menu.
                            Dim UnaCadena As String = "Password Incorrecto"
                            Linea1 = StringLen20(UnaCadena)
                            UnaCadena = ""
                            Linea2 = StringLen20(UnaCadena)
                            resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_2 = "0"
                            Timer3.Enabled = True

                            Exit Sub

                        End If

                    ' F clears only the password. The ID and the looked-up user stay as they are.
                    Case "F"
                        pass_usu_depass2 = ""
                        Dim UnaCadena As String = "Introduzca Password:"
                        Linea1 = StringLen20(UnaCadena)

                        Linea2 = pass_usu_depass2

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                    Case "D"
                    Case "C"
                    Case Else

                        ' Each key is appended before the mask is built, so the mask length always
                        ' equals the buffer length.
                        pass_usu_depass2 = pass_usu_depass2 + Key
                        Dim UnaCadena As String = "Introduzca Password:"
                        Linea1 = StringLen20(UnaCadena)

                        Dim asteriscos As String
                        ' Only asterisks are shown, one per typed character, so four keys show
                        ' "****". asteriscos starts as Nothing, which VB string concatenation treats as
                        ' empty.
                        Dim largo_pass = Len(pass_usu_depass2)
                        For i As Integer = 1 To largo_pass
                            asteriscos = asteriscos + "*"
                        Next


                        Linea2 = asteriscos
                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Item 4 (Clock-in) is highlighted. D goes to item 5, and A opens the choice between
            ' fingerprint and password.
            Case "0,2"
                Select Case Key
                    Case "C"
                        Dim UnaCadena As String = ">3.- Acceso"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "4.- Fichaje"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,1"
                    Case "D"
                        Dim UnaCadena As String = "4.- Fichaje"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = ">5.- Salir"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,3"
                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"
                    ' The clock-in sub-menu opens with the fingerprint option highlighted.
                    Case "A"
                        Dim UnaCadena As String = ">4.1.- Por Huella"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "4.2.- Por Password"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,2,1"
                End Select
            ' Fingerprint option highlighted. A starts identification, D moves to the password
            ' option, and B returns to item 4.
            Case "0,2,1"
                Select Case Key
                    Case "D"
                        Dim UnaCadena As String = "4.1.- Por Huella"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = ">4.2.- Por Password"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,2,2"
                    Case "B"
                        Dim UnaCadena As String = ">4.- Fichaje"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "5.- Salir"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,2"
                    Case "A"
                        iniciar_identificacion_term2(2)

                End Select
            ' Password option highlighted. A asks for the user ID, and C moves back to the
            ' fingerprint option.
            Case "0,2,2"
                Select Case Key
                    Case "C"
                        Dim UnaCadena As String = ">4.1.- Por Huella"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "4.2.- Por Password"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,2,1"
                    Case "B"
                        Dim UnaCadena As String = ">4.- Fichaje"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "5.- Salir"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,2"
                    Case "A"
                        Dim UnaCadena = "Introduzca su ID:"
                        Linea1 = StringLen20(UnaCadena)
                        Linea2 = ""

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,2,2,1"
                End Select
            ' ID entry for clocking in. It follows the same rules as "0,1,2,1" but leads to
            ' "0,2,2,2".
            Case "0,2,2,1"
                Select Case Key
                    Case "B"
                        Dim UnaCadena As String = "4.1.- Por Huella"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = ">4.2.- Por Password"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,2,2"
                    Case "A"

                        ' As on the access path, a state of "0" after the lookup stops the flow
                        ' without a password prompt.
                        obtener_Datos_usuario_por_password2(id_usu_deID2)
                        If num_menu_term_2 <> "0" Then
                            num_menu_term_2 = "0,2,2,2"
                            pass_usu_depass2 = ""

                            Dim UnaCadena As String = "Introduzca Password:"
                            Linea1 = StringLen20(UnaCadena)

                            Linea2 = pass_usu_depass2

                            resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        Else

                        End If

                    Case "F"
                        id_usu_deID2 = ""
                        Dim UnaCadena As String = "Introduzca su ID:"
                        Linea1 = StringLen20(UnaCadena)

                        Linea2 = id_usu_deID2

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                    Case "D"
                    Case "C"

                    Case Else

                        id_usu_deID2 = id_usu_deID2 + Key

                        Dim UnaCadena As String = "Introduzca su ID:"
                        Linea1 = StringLen20(UnaCadena)

                        Linea2 = id_usu_deID2
                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)

                End Select
            ' Password entry for clocking in. A correct password moves to "0,2,2,2,si" and shows
            ' the welcome, and a wrong one returns to idle.
            Case "0,2,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID2 = ""

                        Dim UnaCadena As String = "Introduzca su ID:"
                        Linea1 = StringLen20(UnaCadena)

                        Linea2 = id_usu_deID2
                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)

                        num_menu_term_2 = "0,2,2,1"
                    Case "A"

                        If pass_usu_depass2 = pass_usu_term2 Then
                            num_menu_term_2 = "0,2,2,2,si"
                            CodeSearch2(id_usu_term2, nom_usu_term2)

                            ShowWelcome2(nom_usu_term2)

                        Else
                            Dim UnaCadena As String = "Password Incorrecto"
                            Linea1 = StringLen20(UnaCadena)
                            UnaCadena = ""
                            Linea2 = StringLen20(UnaCadena)
                            resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                            num_menu_term_2 = "0"
                            Timer3.Enabled = True
                            Exit Sub


                        End If

                    Case "F"
                        pass_usu_depass2 = ""
                        Dim UnaCadena As String = "Introduzca Password:"
                        Linea1 = StringLen20(UnaCadena)

                        Linea2 = pass_usu_depass2

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                    Case "D"
                    ' Only D is ignored here. Every other key not handled above becomes part of
                    ' the password.
                    Case Else

                        pass_usu_depass2 = pass_usu_depass2 + Key
                        Dim UnaCadena As String = "Introduzca Password:"
                        Linea1 = StringLen20(UnaCadena)

                        ' The mask holds one asterisk per typed character, built in the same way
                        ' as on the access path.
                        Dim asteriscos As String
                        Dim largo_pass = Len(pass_usu_depass2)
                        For i As Integer = 1 To largo_pass
                            asteriscos = asteriscos + "*"
                        Next


                        Linea2 = asteriscos
                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                End Select
            ' Item 5 (Exit) is highlighted. Both A and B return to idle, and C moves back to item
            ' 4.
            Case "0,3"
                Select Case Key
                    Case "C"
                        Dim UnaCadena As String = ">4.- Fichaje"

                        Linea1 = StringLen20(UnaCadena)

                        UnaCadena = "5.- Salir"
                        Linea2 = StringLen20(UnaCadena)

                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_2 = "0,2"
                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"

                    Case "A"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"

                End Select
            ' Password confirmation state. The shortcut block skips it, so digits always reach the
            ' buffer here.
            Case "0,4"
                Select Case Key
                    Case "B"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"
                        pass_usu_depass2 = ""

                    Case "A"

                        ' On a match the state becomes "0,1,2,si", and the buffer is cleared so
                        ' the password does not stay in memory for the next user.
                        If pass_usu_depass2 = pass_usu_term2 Then
                            num_menu_term_2 = "0,1,2,si"
                            pass_usu_depass2 = ""

                        Else
                            Dim UnaCadena As String = "Password Incorrecto"
                            Linea1 = StringLen20(UnaCadena)
                            UnaCadena = ""
                            Linea2 = StringLen20(UnaCadena)
                            resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                            ' On a mismatch the state becomes "0,1,2,no" instead of "0", and
                            ' tTOutFinMis is set to 10 before Timer3 restarts.
                            num_menu_term_2 = "0,1,2,no"
                            pass_usu_depass2 = ""
                            tTOutFinMis = 10
                            Timer3.Enabled = True

                            Exit Sub

                        End If

                    ' In this state F cancels back to idle, while in the other input states F only
                    ' clears the entry.
                    Case "F"
                        Timer3.Enabled = True
                        num_menu_term_2 = "0"
                        pass_usu_depass2 = ""

                    Case "D"
                    Case Else

                        ' Typed characters are appended and shown as asterisks, one per character,
                        ' as on the other password screens.
                        pass_usu_depass2 = pass_usu_depass2 + Key
                        Dim UnaCadena As String = "Introduzca Password:"
                        Linea1 = StringLen20(UnaCadena)

                        Dim asteriscos As String
                        Dim largo_pass = Len(pass_usu_depass2)
                        For i As Integer = 1 To largo_pass
                            asteriscos = asteriscos + "*"
                        Next


                        Linea2 = asteriscos
                        resultado = KBIOMAXctl2.WriteDisplay(Linea1 & Linea2)
                End Select
        End Select
    End Sub

End Class
