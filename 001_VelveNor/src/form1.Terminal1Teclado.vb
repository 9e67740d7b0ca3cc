' Runs the keypad menu of terminal 1: KBIOMAXctl1 raises OnKey for each key press, and
' KBIOMAXctl1_OnKey advances a text state held in num_menu_term_1, such as "0", "0,0b" or
' "0,1,2,1". Each state redraws the two-line display with WriteDisplay and accumulates typed
' digits in shared fields (cod_acc_term_1, id_usu_deID, pass_usu_depass). From that state, the
' handler decides whether to start fingerprint identification, look up a user, compare a password
' or record a clocking. Leaving a flow usually sets the state back to "0" and re-enables Timer2.
' Across the menus, A confirms, B goes back or cancels, C and D move up and down, F erases, and
' digits are data.
Imports System.Threading
Imports System.Security.AccessControl
Imports System.Management
Imports System.Windows.Forms.Application
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports NITGEN.SDK.NBioBSP
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Web
Imports System.Web.Mail
Imports KNet

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per key with the key as a one-character string. With tt1.Text equal to "1", the
    ''' first block consumes every key outside its five excluded states: each of its branches either
    ''' exits or moves into an excluded state, and the chain below then handles that state. With any
    ''' other tt1.Text, the chain of ElseIf states runs as a nested menu. Keys that arrive in a
    ''' state no branch names, such as "0,1,2,2,si", change nothing in that mode.
    ''' </summary>
    Private Sub KBIOMAXctl1_OnKey(ByVal Key As System.String) Handles KBIOMAXctl1.OnKey

        ' Every key stops Timer2. Only the branches that return to "0", or that show an error,
        ' start it again, so the timer cannot fire while a user is moving through a menu.
        Timer2.Enabled = False
        w1 = 0

        timeout_t1 = 0

        ' IntRes receives each WriteDisplay result and is not read in this handler.
        Dim IntRes As Byte
        Dim texto As String
        Dim Linea1 As String
        Dim Linea2 As String

        '8888888888888888888888888888888888888888888888888888888888888888888888888
        '8888888888888888888888888888888888888888888888888888888888888888888888888
        'controladas con botón 1
        If tt1.Text = "1" And
                num_menu_term_1 <> "0,4" And
                num_menu_term_1 <> "0,1,2,1" And
                num_menu_term_1 <> "0,1,2,2" And
                num_menu_term_1 <> "Codigo_1" And
                num_menu_term_1 <> "DNI_1" Then

            ' The excluded states are the ones that collect typed text (ID, password, code, DNI).
            ' Keeping them out lets digits and letters reach their entry logic instead of being
            ' taken as shortcuts.
            Select Case Key
                '---------------------------------------------------------------------------------------
                Case "C" ' Fichar/Acceder --- por Código (fichar solo)

                    ' There is no Exit Sub after this, so after the state becomes "0,1,2,1" the
                    ' same "C" key also reaches that state's Case "C" below. That case rewrites
                    ' this prompt with an empty second line, which leaves the screen unchanged.
                    texto = "Introduzca su ID:"

                    Linea1 = StringLen20(texto)

                    Linea2 = ""
                    puerta = "1"
                    id_usu_deID = ""
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)

                    num_menu_term_1 = "0,1,2,1"

                ' Falls through like "C": the "E" key then reaches the Codigo_1 block, where Case
                ' "E" does nothing.
                Case "E" ' Fichar/Acceder --- por Código (fichar solo)

                    texto = "Introduzca su CODIGO"

                    Linea1 = StringLen20(texto)

                    Linea2 = ""
                    puerta = "1"
                    id_usu_deID = ""
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)

                    num_menu_term_1 = "Codigo_1"

                ' B starts identification at once with "0" as the second argument. Every other
                ' identification call in this handler passes "1".
                Case "B"

                    ' The state and door are set before the call, so the identification routine
                    ' sees "0,1,2" and door 1.
                    num_menu_term_1 = "0,1,2"
                    puerta = "1"

                    iniciar_identificacion_term1(1, "0")
                    Exit Sub

                Case "D"

                    ' The setting is compared as the text "1". Any other value, including an empty
                    ' one, shows the refusal screen and returns to "0".
                    If My.Settings.permitir_dni = "1" Then

                        ' The literal and the refusal lines below are already 20 characters long,
                        ' as is "Introduzca su CODIGO".
                        texto = "Introduzca su DNI"

                        Linea1 = StringLen20(texto)

                        Linea2 = ""
                        puerta = "1"
                        ' The DNI flow collects its digits in cod_acc_term_1, the same field the
                        ' code flow uses, so it is cleared here as well as on every exit.
                        DNI_usu_deID = ""
                        cod_acc_term_1 = ""
                        IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)

                        ' Falls through into the DNI_1 block, where Case "D" is ignored, so the
                        ' key only opens the prompt.
                        num_menu_term_1 = "DNI_1"
                    Else
                        texto = "    SISTEMA DNI     "

                        Linea1 = StringLen20(texto)

                        texto = "    NO PERMITIDO    "

                        Linea2 = StringLen20(texto)

                        IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                        ' Restarting Timer2 with the state at "0" lets the refusal stay on screen
                        ' until the timer acts.
                        Timer2.Enabled = True
                        num_menu_term_1 = "0"
                        cod_acc_term_1 = ""
                        Exit Sub
                    End If
                ' Digits, A and F all start identification from the shortcut block.
                Case Else
                    num_menu_term_1 = "0,1,2"
                    puerta = "1"

                    ' State and door are set before the call, so iniciar_identificacion_term1
                    ' already sees them.
                    iniciar_identificacion_term1(1, "1")
                    Exit Sub
            End Select
        End If

        '1.1.- Por Codigo
        If num_menu_term_1 = "Codigo_1" Then
            'si es <Codigo> Confirmar
            Select Case Key
                ' Cancelling clears the typed code and returns to the idle state "0".
                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
                    cod_acc_term_1 = ""

                ' A leaves num_menu_term_1 at "Codigo_1" and keeps cod_acc_term_1. Any reset after
                ' the access check and welcome must come from those calls or from the timer.
                Case "A"
                    'Confirmamos el codigo
                    Acceso_Codigo_term_1(cod_acc_term_1)

                    ShowWelcome(cod_acc_term_1)


                ' C to F are ignored while entering a code, so only digits grow the code.
                Case "F"

                Case "E"

                Case "D"

                Case "C"

                ' Each digit is appended and the whole code so far is shown raw on the second
                ' line. Typing 4, 7 and 1 shows "471". The length is not limited here.
                Case Else
                    'si es <codigo> Añadir
                    cod_acc_term_1 = cod_acc_term_1 + Key  'Concatenacion de valores, creamos Código
                    texto = "Introduzca su CODIGO"

                    Linea1 = StringLen20(texto)

                    Linea2 = cod_acc_term_1
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
            End Select


            '1.1.- Por Dni
        ElseIf num_menu_term_1 = "DNI_1" Then
            'si es <Dni> Confirmar
            Select Case Key
                ' Same cancel as the code flow: the DNI digits are dropped and the state becomes
                ' "0".
                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
                    cod_acc_term_1 = ""

                ' Confirming an empty DNI is treated as a cancel and never reaches
                ' UserIdentify_DNI.
                Case "A"
                    'Confirmamos el codigo

                    If cod_acc_term_1 = "" Then
                        Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                        num_menu_term_1 = "0"
                        cod_acc_term_1 = ""
                        Exit Sub
                    End If

                    ' The state is set to "0,1,2" before the lookup, matching the fingerprint
                    ' path, so the lookup runs with that state already in place.
                    num_menu_term_1 = "0,1,2"
                    UserIdentify_DNI(cod_acc_term_1)

                Case "F"

                Case "E"

                Case "D"

                Case "C"

                ' Digits are appended to cod_acc_term_1 and echoed unmasked, as in the code flow.
                Case Else
                    'si es <dni> Añadir
                    cod_acc_term_1 = cod_acc_term_1 + Key  'Concatenacion de valores, creamos Código
                    texto = "Introduzca su DNI"

                    Linea1 = StringLen20(texto)

                    Linea2 = cod_acc_term_1
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
            End Select


        ElseIf num_menu_term_1 = "0" Then
            '3.0.- Mostrar Menu1 Admin

            id_usu_deID = ""
            ' Entering state "0" always clears all three input buffers, so no half-typed ID,
            ' password or code survives a return to idle.
            pass_usu_depass = ""
            cod_acc_term_1 = ""

            ' In idle, A jumps straight to fingerprint clocking ("0,2,1"), C to the door prompt
            ' and E to code entry. B only restarts the timer. Any other key opens the first menu
            ' page.
            Select Case Key
                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
                Case "A"
                    num_menu_term_1 = "0,2,1"

                    iniciar_identificacion_term1(1, "1")
                Case "C"

                    texto = "3.1.- Puerta Numero?"
                    Linea1 = StringLen20(texto)
                    texto = ""
                    Linea2 = StringLen20(texto)
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,1"
                Case "E"
                    texto = "Introduzca su CODIGO"

                    Linea1 = StringLen20(texto)

                    Linea2 = ""
                    ' puerta is set to a number here, while the shortcut block assigns the text
                    ' "1".
                    puerta = 1
                    id_usu_deID = ""
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "Codigo_1"
                ' Digits, D and F land here and show the first menu page, with the cursor on item
                ' 1.
                Case Else
                    texto = ">1.- Incidencia"

                    Linea1 = StringLen20(texto)

                    texto = "2.- Incidencia Temporizada"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0"
            End Select

            '3.0.- Mostrar Menu1
        ElseIf num_menu_term_1 = "0,0" Then

            ' Menu pages scroll as a window of two items with ">" on the selected one: "0,0" shows
            ' 1–2, "0,0b" shows 2–3, "0,1" shows 3–4, "0,2" shows 4–5 and "0,3" selects 5. D moves
            ' down and C moves up one state.
            Select Case Key
                Case "C"
                    texto = ">1.- Incidencia"

                    Linea1 = StringLen20(texto)

                    texto = "2.- Incidencia Temporizada"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0"
                ' In "0,0", digits, E and F match no case and are ignored.
                Case "D"
                    texto = ">2.- Incidencia Temporizada"

                    Linea1 = StringLen20(texto)

                    texto = "3.- Acceso"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0b"
                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
                Case "A"
                    texto = "1.1.- N. Incidencia?"

                    Linea1 = StringLen20(texto)

                    texto = ""
                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0,1"
            End Select

            '3.1.0.- pincha sin 
        ElseIf num_menu_term_1 = "0,0,1" Then

            ' Every letter key redraws the incident prompt and keeps the state, except B, which
            ' goes back to the first menu page. Only a digit leaves the prompt.
            Select Case Key
                Case "B"

                    texto = ">1.- Incidencia"

                    Linea1 = StringLen20(texto)

                    texto = "2.- Incidencia Temporizada"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0"

                Case "A"

                    texto = "1.1.- N. Incidencia?"

                    Linea1 = StringLen20(texto)

                    texto = ""
                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0,1"
                Case "D"

                    texto = "1.1.- N. Incidencia?"

                    Linea1 = StringLen20(texto)

                    texto = ""
                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0,1"
                Case "C"

                    texto = "1.1.- N. Incidencia?"

                    Linea1 = StringLen20(texto)

                    texto = ""
                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0,1"
                Case "F"

                    texto = "1.1.- N. Incidencia?"

                    Linea1 = StringLen20(texto)

                    texto = ""
                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0,1"

                ' The incident number is the single key pressed, so incidents run 0 to 9.
                ' inci_term1 keeps it for the clocking that follows identification.
                Case Else
                    texto = "Incidencia N. " & Key
                    Linea1 = StringLen20(texto)
                    texto = "Ponga huella o Tarjeta"

                    Linea2 = StringLen20(texto)
                    inci_term1 = Key
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0,2"
            End Select

            '3.1.0.- Identificar usuario para su huella
        ElseIf num_menu_term_1 = "0,0,2" Then

            ' A starts fingerprint identification. The handler itself never sets "0,0,2,1", so the
            ' next state must be set by the identification routine.
            Select Case Key
                Case "A"
                    iniciar_identificacion_term1(1, "1")
                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
            End Select

            '3.1.1.- Incidencia            
        ElseIf num_menu_term_1 = "0,0,2,1" Then

            ' id_usu_term1 goes through Int and then CInt, so an ID of "12" is recorded as 12.
            ' seg_fich is read after anotar_fichaje, so the call decides whether a welcome
            ' follows.
            Select Case Key
                Case "A"
                    anotar_fichaje(CInt(Int(id_usu_term1)))
                    If seg_fich = "1" Then
                        num_menu_term_1 = "0,2,2,2,si"

                        CodeSearch(id_usu_term1, nom_usu_term1)
                        ShowWelcome(nom_usu_term1)

                        ' seg_fich is reset so the next clocking does not reuse this result.
                        seg_fich = "0"
                    End If

                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
            End Select

            '3.1.0.- Pincha con Temporizada
        ElseIf num_menu_term_1 = "0,0b" Then
            ' C goes back to the first page, D scrolls to "0,1", A asks for a timed incident
            ' number and B returns to idle.
            Select Case Key
                Case "C"

                    texto = ">1.- Incidencia"

                    Linea1 = StringLen20(texto)

                    texto = "2.- Incidencia Temporizada"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0"
                Case "D"

                    texto = ">3.- Acceso"

                    Linea1 = StringLen20(texto)

                    texto = "4.- Fichaje"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1"
                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
                Case "A"
                    texto = "2.1.- N. Incidencia T?"
                    Linea1 = StringLen20(texto)
                    texto = ""

                    Linea2 = StringLen20(texto)
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0b,1"
            End Select

            '3.1.0b.- pincha con 
        ElseIf num_menu_term_1 = "0,0b,1" Then

            ' B goes back and the other letter keys are ignored; a digit is taken as the
            ' single-character timed incident number.
            Select Case Key
                Case "B"
                    texto = ">2.- Incidencia Temporizada"

                    Linea1 = StringLen20(texto)

                    texto = "3.- Acceso"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0b"

                Case "A", "C", "D", "E", "F"

                Case Else
                    texto = "Incidencia T. N. " & Key
                    Linea1 = StringLen20(texto)
                    texto = "Ponga huella o Tarjeta"

                    Linea2 = StringLen20(texto)
                    inci_term1 = Key
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0b,2"
            End Select


            'INCIDENCIA 3.1.0b.- 5 Identificar usuario para su Incidencia Temporizada
        ElseIf num_menu_term_1 = "0,0b,2" Then

            ' Same pattern as the plain incident: A identifies the user for the timed incident,
            ' and B cancels.
            Select Case Key
                Case "A"
                    iniciar_identificacion_term1(1, "1")
                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
            End Select

            'INCIDENCIA 3.1.0b.- 6 pincha anotar incidencia Temporizada            
        ElseIf num_menu_term_1 = "0,0b,2,1" Then

            ' Unlike the plain incident state, A here records the clocking with no seg_fich check
            ' and no state change.
            Select Case Key
                Case "A"
                    anotar_fichaje(CInt(Int(id_usu_term1)))

                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
            End Select

            'INCIDENCIA 3.1.for Acceso
        ElseIf num_menu_term_1 = "0,1" Then

            ' A opens the door prompt "0,1,1", which is also reachable from idle with C.
            Select Case Key
                Case "C"

                    texto = ">2.- Incidencia Temporizada"

                    Linea1 = StringLen20(texto)

                    texto = "3.- Acceso"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,0b"
                Case "D"

                    texto = ">4.- Fichaje"

                    Linea1 = StringLen20(texto)

                    texto = "5.- Salir"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,2"
                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
                Case "A"
                    texto = "3.1.- Puerta Numero?"

                    Linea1 = StringLen20(texto)

                    texto = ""
                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,1"
            End Select

            '5.1.2.- pincha con 
        ElseIf num_menu_term_1 = "0,1,1" Then

            ' Every letter except B redraws the door prompt and keeps waiting. B goes back to the
            ' page with ">3.- Acceso".
            Select Case Key
                Case "B"
                    texto = ">3.- Acceso"

                    Linea1 = StringLen20(texto)

                    texto = "4.- Fichaje"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1"
                Case "A"

                    texto = "3.1.- Puerta Numero?"

                    Linea1 = StringLen20(texto)

                    texto = ""
                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,1"
                Case "D"

                    texto = "3.1.- Puerta Numero?"

                    Linea1 = StringLen20(texto)

                    texto = ""
                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,1"
                Case "C"

                    texto = "3.1.- Puerta Numero?"

                    Linea1 = StringLen20(texto)

                    texto = ""
                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,1"

                Case "F", "E"

                    texto = "3.1.- Puerta Numero?"

                    Linea1 = StringLen20(texto)

                    texto = ""
                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,1"

                Case Else
                    ' Only one key is read, so doors run 0 to 9. The letter keys are handled
                    ' above, so only a digit reaches Int.
                    puerta = Int(Key)
                    texto = "Puerta N." & Key & " Escoja:"

                    Linea1 = StringLen20(texto)

                    texto = "1.Hue 2.Cod 3.Tarj"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)

                    num_menu_term_1 = "0,1,2"
            End Select

            ' 3.1.0d.- Escoger Huella, Password o tarjeta
        ElseIf num_menu_term_1 = "0,1,2" Then

            ' The method menu listed as "1.Hue 2.Cod 3.Tarj": 1 or A starts fingerprint
            ' identification, 2 goes to ID entry and 3 only shows the card prompt. Keys that match
            ' no case are ignored.
            Select Case Key
                Case "B"
                    ' The prompt wording differs slightly from "3.1.- Puerta Numero?", but the
                    ' state is the same "0,1,1".
                    texto = "3.1.- Numero de Puerta?"
                    Linea1 = StringLen20(texto)
                    texto = ""
                    Linea2 = StringLen20(texto)
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,1"
                Case "1" ' Huella
                    iniciar_identificacion_term1(1, "1")
                ' The state stays "0,1,2" after the card prompt, so a later 1 or 2 still picks
                ' another method.
                Case "3" ' Tarjeta
                    texto = "Pase su tarjeta:"
                    Linea1 = StringLen20(texto)
                    Linea2 = ""
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                Case "2" 'Codigo
                    texto = "Introduzca su ID:"
                    Linea1 = StringLen20(texto)
                    Linea2 = ""
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,2,1"
                Case "A"
                    iniciar_identificacion_term1(1, "1")

            End Select

        ElseIf num_menu_term_1 = "0,1,2,1" Then 'ID con botón 1 en terminal 1

            ' The ID entry of the door flow. The typed ID in id_usu_deID is the key for the user
            ' lookup on A.
            Select Case Key
                Case "B"

                    ' The door number chosen earlier is read back from puerta to rebuild the
                    ' method menu.
                    texto = "Puerta N." & puerta & " Escoja:"

                    Linea1 = StringLen20(texto)

                    texto = "1.Hue 2.Cod 3.Tarj"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,2"
                Case "A"

                    ' The lookup takes the typed ID, and the state is read again afterwards. If
                    ' the lookup set it to "0", the password prompt is skipped and the lookup's
                    ' own result stays on screen.
                    obtener_Datos_usuario_por_password(id_usu_deID) 'obtengo los datos del usuario
                    If num_menu_term_1 <> "0" Then
                        num_menu_term_1 = "0,1,2,2"
                        ' The password buffer is cleared so that keys typed before the lookup do
                        ' not count toward this password.
                        pass_usu_depass = ""
                        texto = "Introduzca Password:"

                        Linea1 = StringLen20(texto)

                        Linea2 = pass_usu_depass
                        IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    End If


                Case "F"

                    id_usu_deID = ""   'Borramos el ID introducido
                    texto = "Introduzca su ID:"
                    Linea1 = StringLen20(texto)
                    Linea2 = id_usu_deID
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)

                ' Linea1 keeps whatever this call set earlier. When the C shortcut falls through
                ' to here it holds the ID prompt, so that line is rewritten with an empty second
                ' line.
                Case "D"

                    Linea2 = ""
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,2,1"
                Case "C"

                    Linea2 = ""
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,2,1"
                Case Else

                    ' Digits build the ID text with no length limit. Typing 0, 4, 2 gives "042",
                    ' and that text is what the lookup receives.
                    id_usu_deID = id_usu_deID + Key  'Concatenacion de valores, creamos ID del usuario.
                    texto = "Introduzca su ID:"
                    Linea1 = StringLen20(texto)
                    Linea2 = id_usu_deID
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
            End Select

        ElseIf num_menu_term_1 = "0,1,2,2" Then   'Codigo Passsword  con botón 1 en terminal 1
            ' The door flow's password step: B keeps the typed ID and returns to it, A checks the
            ' password, F clears only the password, and C and D are ignored.
            Select Case Key
                Case "B" 'Retroceso
                    texto = "Introduzca su ID:"
                    Linea1 = StringLen20(texto)
                    Linea2 = id_usu_deID
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1,2,1"
                Case "A" 'Confirmar
                    ' An exact text comparison of the typed password against pass_usu_term1. On a
                    ' match, the state ends in ",si", a state that no branch here handles, so
                    ' further keys do nothing until another method changes it.
                    If pass_usu_depass = pass_usu_term1 Then

                        num_menu_term_1 = "0,1,2,2,si"
                        CodeSearch(id_usu_term1, nom_usu_term1)

                        ShowWelcome(nom_usu_term1)
                    Else
                        ' A wrong password shows the error, drops to "0" and restarts Timer2,
                        ' leaving the ID and password buffers to be cleared on the next key in
                        ' state "0".
                        texto = "Password Incorrecto"

                        Linea1 = StringLen20(texto)

                        Linea2 = StringLen20("")
                        IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_1 = "0"
                        Timer2.Enabled = True
                        Exit Sub

                    End If

                Case "F" ' Borrar

                    pass_usu_depass = ""   'Borramos el password ya que se arrepintió
                    texto = "Introduzca Password:"
                    Linea1 = StringLen20(texto)
                    Linea2 = pass_usu_depass
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)

                Case "D"

                Case "C"

                Case Else
                    pass_usu_depass = pass_usu_depass + Key  'Password del usuario.
                    Dim largo As Integer
                    Dim asteriscos As String
                    Dim jj As Integer
                    texto = "Introduzca Password:"

                    Linea1 = StringLen20(texto)

                    ' One asterisk per typed key, so four keys show "****". asteriscos starts as Nothing
                    ' on each call, which & treats as an empty string.
                    largo = Len(pass_usu_depass)
                    For jj = 1 To largo Step 1
                        asteriscos = asteriscos & "*"
                    Next
                    Linea2 = asteriscos

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
            End Select

            '5.- Fichar por Password
        ElseIf num_menu_term_1 = "0,2" Then

            ' The "4.- Fichaje" page: A opens the fingerprint/password submenu and D scrolls to
            ' the Salir item.
            Select Case Key
                Case "C"

                    texto = ">3.- Acceso"

                    Linea1 = StringLen20(texto)

                    texto = "4.- Fichaje"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,1"
                Case "D"

                    texto = "4.- Fichaje"

                    Linea1 = StringLen20(texto)

                    texto = ">5.- Salir"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,3"
                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
                Case "A"

                    texto = ">4.1.- Por Huella"
                    Linea1 = StringLen20(texto)
                    texto = "4.2.- Por Password"

                    Linea2 = StringLen20(texto)
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,2,1"
            End Select

            '5.1.- Por Huella
        ElseIf num_menu_term_1 = "0,2,1" Then

            ' C has no case on the top item, so up does nothing there. D moves to the password
            ' item and A starts fingerprint identification.
            Select Case Key
                Case "D"
                    texto = "4.1.- Por Huella"

                    Linea1 = StringLen20(texto)

                    texto = ">4.2.- Por Password"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,2,2"
                Case "B"

                    texto = ">4.- Fichaje"

                    Linea1 = StringLen20(texto)

                    texto = "5.- Salir"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,2"
                Case "A"

                    iniciar_identificacion_term1(1, "1")
            End Select

            '5.2.- Por Password
        ElseIf num_menu_term_1 = "0,2,2" Then

            ' The "4.2.- Por Password" item: A opens ID entry for clocking by password.
            Select Case Key
                Case "C" 'Todavía hay alguien más arriba del menú

                    texto = ">4.1.- Por Huella"

                    Linea1 = StringLen20(texto)

                    texto = "4.2.- Por Password"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,2,1"
                Case "B"
                    texto = ">4.- Fichaje"

                    Linea1 = StringLen20(texto)

                    texto = "5.- Salir"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,2"
                Case "A" 'Pide el ID

                    texto = "Introduzca su ID:"
                    Linea1 = StringLen20(texto)
                    Linea2 = ""
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,2,2,1"
            End Select

        ElseIf num_menu_term_1 = "0,2,2,1" Then 'Codigo o  con botón 1 en terminal 1  1
            'Id
            Select Case Key
                Case "B"
                    texto = "4.1.- Por Huella"
                    Linea1 = StringLen20(texto)
                    texto = ">4.2.- Por Password"

                    Linea2 = StringLen20(texto)
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,2,2"

                ' Same lookup-then-check as in the door flow. A result of "0" from the lookup
                ' stops the flow before the password prompt.
                Case "A"
                    obtener_Datos_usuario_por_password(id_usu_deID) 'obtengo los datos del usuario

                    If num_menu_term_1 <> "0" Then
                        num_menu_term_1 = "0,2,2,2"
                        pass_usu_depass = ""

                        texto = "Introduzca Password:"

                        Linea1 = StringLen20(texto)

                        Linea2 = pass_usu_depass
                        IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    End If
                Case "F"

                    id_usu_deID = ""   'Borramos el ID introducido
                    texto = "Introduzca su ID:"
                    Linea1 = StringLen20(texto)
                    Linea2 = id_usu_deID
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)

                Case "C"

                Case "D"

                Case Else
                    id_usu_deID = id_usu_deID + Key  'Concatenacion de valores, creamos ID del usuario.

                    texto = "Introduzca su ID:"

                    Linea1 = StringLen20(texto)

                    Linea2 = id_usu_deID
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
            End Select


        ElseIf num_menu_term_1 = "0,2,2,2" Then 'Password  con botón 1 en terminal 1

            ' The clocking password step. Unlike the door flow, B also erases the typed ID before
            ' returning to the ID prompt.
            Select Case Key
                Case "B" 'Retroceso
                    id_usu_deID = ""   'Borramos el ID introducido
                    texto = "Introduzca su ID:"
                    Linea1 = StringLen20(texto)
                    Linea2 = id_usu_deID
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,2,2,1"

                Case "A"

                    ' A matching password moves to "0,2,2,2,si", and the name found for
                    ' id_usu_term1 is greeted. Any mismatch shows the error and returns to idle
                    ' with the timer running.
                    If pass_usu_depass = pass_usu_term1 Then
                        num_menu_term_1 = "0,2,2,2,si"
                        CodeSearch(id_usu_term1, nom_usu_term1)
                        ShowWelcome(nom_usu_term1) 'Mostrar saludo
                    Else

                        texto = "Password Incorrecto"

                        Linea1 = StringLen20(texto)

                        Linea2 = StringLen20("")
                        IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                        num_menu_term_1 = "0"
                        Timer2.Enabled = True
                        Exit Sub ' Mostrar el error
                    End If

                Case "F" ' Borrar

                    pass_usu_depass = ""   'Borramos el password ya que se arrepintió
                    texto = "Introduzca Password:"
                    Linea1 = StringLen20(texto)
                    Linea2 = pass_usu_depass
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)

                Case "D"

                Case "C"

                ' Same masking as the door flow: the password text grows by the key while only its
                ' length is shown as asterisks.
                Case Else
                    pass_usu_depass = pass_usu_depass + Key  'Password del usuario.
                    Dim largo As Integer
                    Dim asteriscos As String
                    Dim jj As Integer
                    texto = "Introduzca Password:"
                    Linea1 = StringLen20(texto)
                    largo = Len(pass_usu_depass)
                    For jj = 1 To largo Step 1
                        asteriscos = asteriscos & "*"
                    Next
                    Linea2 = asteriscos

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
            End Select

            '6.2.- Salir
        ElseIf num_menu_term_1 = "0,3" Then

            ' On the Salir item, A and B both leave the menu to idle and restart the timer. C
            ' scrolls back up.
            Select Case Key
                Case "C" 'Se vuelve a arriba
                    texto = ">4.- Fichaje"

                    Linea1 = StringLen20(texto)

                    texto = "5.- Salir"

                    Linea2 = StringLen20(texto)

                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_1 = "0,2"
                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"

                Case "A"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
            End Select


        ElseIf num_menu_term_1 = "0,4" Then

            ' The administrator password state. It is excluded from the shortcut block, so digits
            ' typed here are never taken as shortcuts.
            Select Case Key

                Case "B"
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"
                    pass_usu_depass = ""
                Case "A"
                    ' A match sets "0,1,2,si" and clears the buffer. No display is written in this
                    ' branch.
                    If pass_usu_depass = pass_usu_term1 Then
                        num_menu_term_1 = "0,1,2,si"
                        pass_usu_depass = ""

                    Else

                        texto = "Password Incorrecto"
                        Linea1 = StringLen20(texto)
                        texto = ""
                        Linea2 = StringLen20(texto)
                        IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                        ' A failure moves to "0,1,2,no" rather than "0", with tTOutFinMis set to
                        ' 10 and Timer2 restarted, so the timer handles the way back.
                        num_menu_term_1 = "0,1,2,no"
                        pass_usu_depass = ""
                        tTOutFinMis = 10 'Temporizador para volver al menú inicial una vez que el usuario falla la contraseña como administrador


                        Timer2.Enabled = True   'Inicializar Timer2 (timeout)

                        Exit Sub ' Mostrar el error

                    End If

                ' Here F cancels the whole entry and returns to idle, unlike the other password
                ' states, where F only clears the typed password.
                Case "F" ' Borrar
                    Timer2.Enabled = True   'Inicializar Timer2 (timeout)
                    num_menu_term_1 = "0"

                    pass_usu_depass = ""
                Case "D"

                Case "C"

                Case Else
                    ' Each digit is appended, and the display shows only as many asterisks as the
                    ' password has keys.
                    pass_usu_depass = pass_usu_depass + Key  'Concatenacion de valores, creamos Password
                    Dim largo As Integer
                    Dim asteriscos As String
                    Dim jj As Integer
                    texto = "Introduzca Password:"
                    Linea1 = StringLen20(texto)
                    ' One asterisk per typed key; asteriscos starts as Nothing on each call.
                    largo = Len(pass_usu_depass)
                    For jj = 1 To largo Step 1
                        asteriscos = asteriscos & "*"
                    Next
                    Linea2 = asteriscos
                    IntRes = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)

            End Select
        End If
    End Sub


End Class
