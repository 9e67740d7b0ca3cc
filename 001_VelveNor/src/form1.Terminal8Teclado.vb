' Runs terminal 8's keypad and two-row display as a menu state machine whose state is the string
' num_menu_term_8, a comma-separated path such as "0,2,2,1". Each key press first stops Timer14
' and clears timeout_t8 and w8. When tt8 shows "1", a shortcut may act next. The handler then
' dispatches on the current state, redraws the display through WriteDisplay and sets the next
' state. Typed DNI numbers, IDs and passwords build up across presses in cod_acc_term_8,
' id_usu_deID8 and pass_usu_depass8, and confirmed entries go to the identification, lookup,
' recording and welcome routines.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
Imports System.Management
Imports System.DirectoryServices
Imports System.IO.Ports
Imports System.Security
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports NITGEN.SDK.NBioBSP
Imports System.Drawing.Graphics


Partial Public Class form1
    Inherits System.Windows.Forms.Form
#Region "KBIOMAXctl"
    ''' <summary>
    ''' Raised by KBIOMAXctl8 for each key, with Key compared against single characters. In most
    ''' states digits are data, "A" confirms, "B" goes back or cancels, "C" and "D" move up and down
    ''' the menu, and "F" clears the entry in progress. Each state decides which of these keys it
    ''' honours.
    ''' </summary>
    Sub KBIOMAXctl8_OnKey(ByVal Key As String) Handles KBIOMAXctl8.OnKey
        ' Any key counts as activity, so the timeout counter and w8 are reset and Timer14 is
        ' stopped. Every branch that returns to idle must set Timer14.Enabled = True again itself,
        ' or the timer stays off.
        timeout_t8 = 0
        Timer14.Enabled = False
        w8 = 0

        Dim displaystr2 As String
        Dim sRespuesta As Byte
        Dim displaystr, displayKBstr As String
        Dim strlen, strlen2, i, i2 As Integer


        ' Shortcut mode when tt8 shows "1". A key restarts the flow directly unless the terminal
        ' is in one of the four listed text-entry states, whose keys must reach the state machine
        ' below. Other entry states such as "0,2,2,1" are not listed, so in this mode their keys
        ' are taken by the shortcut too.
        If tt8.Text = "1" And num_menu_term_8 <> "0,4" And num_menu_term_8 <> "0,1,2,1" And num_menu_term_8 <> "0,1,2,2" And num_menu_term_8 <> "DNI_1" Then
            Select Case Key
                ' "D" opens DNI entry only when the permitir_dni setting is "1"; otherwise the
                ' terminal shows a refusal and goes back to state "0".
                Case "D"
                    If My.Settings.permitir_dni = "1" Then
                        displaystr = "Introduzca su DNI"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ""
                        puerta8 = 8
                        DNI_usu_deID8 = ""
                        cod_acc_term_8 = ""
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        ' This branch has no Exit Sub, so the same "D" then reaches the "DNI_1"
                        ' case below, where "D" is ignored. The DNI therefore starts empty rather
                        ' than with a "D".
                        num_menu_term_8 = "DNI_1"
                    Else
                        displaystr = "    SISTEMA DNI     "
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "    NO PERMITIDO    "
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        ' Timer14 is re-armed because it was stopped at the top, and Exit Sub
                        ' keeps this "D" out of the state machine below.
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                        cod_acc_term_8 = ""
                        Exit Sub
                    End If

                ' "C" jumps straight to ID-and-password entry for door 8, skipping the menu and
                ' the door choice.
                Case "C"
                    displaystr = "Introduzca su ID:"
                    displayKBstr = StringLen20(displaystr)
                    displaystr = ""
                    puerta8 = 8
                    id_usu_deID8 = ""
                    sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                    num_menu_term_8 = "0,1,2,1"
                    Exit Sub
                ' Any other key, digits included, starts identification on door 8 at once, and the
                ' key itself is not kept.
                Case Else
                    num_menu_term_8 = "0,1,2"
                    puerta8 = 8
                    iniciar_identificacion_term8(8)
                    Exit Sub
            End Select

        End If


        ' Menu state machine. States with no case here fall to Case Else and ignore keys,
        ' including the "...,si" and "0,1,2,no" results set in this handler.
        Select Case num_menu_term_8
            ' DNI entry: digits are appended to cod_acc_term_8 and the whole typed value is shown
            ' on the second row.
            Case "DNI_1"
                Select Case Key
                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                        cod_acc_term_8 = ""
                    ' Confirming with nothing typed only cancels. Otherwise the state is set to
                    ' "0,1,2" before UserIdentify_DNI8 runs, so the call starts from that state.
                    Case "A"
                        If cod_acc_term_8 = "" Then
                            Timer14.Enabled = True
                            num_menu_term_8 = "0"
                            cod_acc_term_8 = ""
                            Exit Sub
                        End If
                        num_menu_term_8 = "0,1,2"
                        UserIdentify_DNI8(cod_acc_term_8)
                    ' The remaining letter keys are ignored, so only the other keys end up in the
                    ' DNI.
                    Case "F", "E", "D", "C"

                    Case Else
                        cod_acc_term_8 = cod_acc_term_8 & Key
                        displaystr = "Introduzca su DNI"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = cod_acc_term_8
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                End Select

            ' Idle state: the ID and password left from an earlier attempt are dropped before the
            ' key is handled, so the entries below always start empty.
            Case "0"
                id_usu_deID8 = ""
                pass_usu_depass8 = ""
                Select Case Key
                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                    Case "A"
                        num_menu_term_8 = "0,2,1"
                        iniciar_identificacion_term8(8)
                    Case "C"
                        displaystr = "3.1.- Puerta Numero?"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ""
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,1,1"
                    ' Any key other than A, B or C opens the main menu with item 1 marked. The ">"
                    ' marks the line that "A" will select.
                    Case Else
                        displaystr = ">1.- Incidencia"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "2.- Incidencia Temporizada"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,0"
                End Select
            ' Main menu item 1 (incident). The list runs "0,0", "0,0b", "0,1", "0,2" and "0,3" for
            ' items 1 to 5. "C" moves to the previous item, "D" to the next, and at the top "C"
            ' just redraws this item.
            Case "0,0"
                Select Case Key
                    Case "C"
                        displaystr = ">1.- Incidencia"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "2.- Incidencia Temporizada"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,0"
                    Case "D"
                        displaystr = ">2.- Incidencia Temporizada"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "3.- Acceso"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,0b"
                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                    ' Selecting item 1 asks for an incident number, read from the next single key.
                    Case "A"
                        displaystr = "1.1.- N. Incidencia?"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ""
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,0,1"
                End Select
            Case "0,0,1"
                Select Case Key
                    Case "B"
                        displaystr = ">1.- Incidencia"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "2.- Incidencia Temporizada"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,0"
                    ' Keys with no meaning here are ignored and the prompt stays up.
                    Case "A", "C", "F"

                    ' Any other key becomes a one-character incident number in inci_term8, so
                    ' pressing 7 gives inci_term8 = "7" and no second digit is collected.
                    Case Else
                        displaystr = "Incidencia N. " & Key
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "Ponga huella o Tarjeta"
                        displaystr = StringLen20(displaystr)
                        inci_term8 = Key
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,0,2"
                End Select
            ' Waiting for a fingerprint or card. "A" starts identification but leaves the state at
            ' "0,0,2", and this handler never sets "0,0,2,1" itself.
            Case "0,0,2"
                Select Case Key
                    Case "A"
                        iniciar_identificacion_term8(8)

                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"

                End Select
            ' Confirmation after identification: "A" records the entry for id_usu_term8, converted
            ' with Int, and "B" cancels to idle.
            Case "0,0,2,1"
                Select Case Key
                    Case "A"
                        anotar_fichaje8(Int(id_usu_term8))
                        ' The welcome is shown only when seg_fich8 is "1" after the recording
                        ' call. The flag is then reset to "0" so the next record does not see it
                        ' still set.
                        If seg_fich8 = "1" Then
                            num_menu_term_8 = "0,2,2,2,si"
                            CodeSearch8(id_usu_term8, nom_usu_term8)
                            ShowWelcome8(nom_usu_term8)
                            seg_fich8 = "0"
                        Else


                        End If
                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                End Select
            ' Menu item 2 (timed incident), between "0,0" above and "0,1" below. "A" asks for a
            ' timed incident number.
            Case "0,0b"
                Select Case Key
                    Case "C"
                        displaystr = ">1.- Incidencia"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "2.- Incidencia Temporizada"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,0"
                    Case "D"
                        displaystr = ">3.- Acceso"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "4.- Fichaje"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,1"
                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                    Case "A"
                        displaystr = "2.1.- N. Incidencia T?"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ""
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,0b,1"
                End Select
            Case "0,0b,1"
                Select Case Key
                    Case "B"
                        displaystr = ">2.- Incidencia Temporizada"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "3.- Acceso"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,0b"

                    ' The other letter keys are ignored; a digit is the timed incident number.
                    Case "A", "C", "D", "E", "F"
                    ' Any remaining key is stored as the one-character timed incident number in
                    ' inci_term8, the same variable the plain incident path uses.
                    Case Else
                        displaystr = "Incidencia T. N. " & Key
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "Ponga huella o Tarjeta"
                        displaystr = StringLen20(displaystr)
                        inci_term8 = Key
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)

                        num_menu_term_8 = "0,0b,2"
                End Select
            ' Same as "0,0,2" for timed incidents; this handler never enters "0,0b,2,1" itself.
            Case "0,0b,2"
                Select Case Key
                    Case "A"
                        iniciar_identificacion_term8(8)

                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"

                End Select
            ' Unlike "0,0,2,1", confirming here calls anotar_fichaje8 without checking seg_fich8
            ' and leaves the state unchanged.
            Case "0,0b,2,1"
                Select Case Key
                    Case "A"
                        anotar_fichaje8(Int(id_usu_term8))

                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"

                End Select
            ' Menu item 3 (access), between "0,0b" and "0,2"; "A" asks for a door number.
            Case "0,1"
                Select Case Key
                    Case "C"
                        displaystr = ">2.- Incidencia Temporizada"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "3.- Acceso"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,0b"
                    Case "D"
                        displaystr = ">4.- Fichaje"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "5.- Salir"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,2"
                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                    Case "A"
                        displaystr = "3.1.- Puerta Numero?"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ""
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,1,1"
                End Select
            ' Door number entry: "B" goes back to item 3 and the listed letters are ignored.
            Case "0,1,1"
                Select Case Key
                    Case "B"
                        displaystr = ">3.- Acceso"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "4.- Fichaje"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,1"
                    Case "A", "C", "D", "E", "F"

                    Case Else
                        ' The letters A and C to F are filtered out before Int(Key) runs. Pressing
                        ' 3 sets puerta8 = 3 and shows "Puerta N.3 Escoja:" above the three method
                        ' choices.
                        puerta8 = Int(Key)
                        displaystr = "Puerta N." & Key & " Escoja:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "1.Hue 2.Cod 3.Tarj"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,1,2"
                End Select
            ' Method choice for door puerta8: "1" or "A" starts identification and "2" asks for an
            ' ID. "3" only shows a card prompt and keeps the state, so further keys are still read
            ' as method choices.
            Case "0,1,2"
                Select Case Key
                    Case "B"
                        displaystr = "3.1.- Numero de Puerta?"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ""
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,1,1"
                    Case "1"
                        iniciar_identificacion_term8(8)
                    Case "3"
                        displaystr = "Pase su tarjeta:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ""
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                    Case "2"
                        displaystr = "Introduzca su ID:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ""
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,1,2,1"
                    Case "A"
                        iniciar_identificacion_term8(8)
                End Select
            ' ID entry for the door path. Every key not handled here, letters C, D and E included,
            ' is appended to id_usu_deID8.
            Case "0,1,2,1"
                Select Case Key
                    ' Going back redraws the method choice from puerta8, so a door chosen earlier
                    ' (for example 3) is shown again.
                    Case "B"
                        displaystr = "Puerta N." & puerta8 & " Escoja:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "1.Hue 2.Cod 3.Tarj"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,1,2"
                    Case "A"
                        ' When the lookup leaves the state at "0", nothing more happens here.
                        ' Otherwise password entry starts with an empty buffer.
                        obtener_Datos_usuario_por_password8(id_usu_deID8)
                        If num_menu_term_8 = "0" Then

                        Else
                            num_menu_term_8 = "0,1,2,2"
                            pass_usu_depass8 = ""
                            displaystr = "Introduzca Password:"
                            displayKBstr = StringLen20(displaystr)
                            displaystr = pass_usu_depass8
                            sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        End If
                    ' "F" clears the typed ID but keeps the state, so the ID can be typed again in
                    ' place.
                    Case "F"
                        id_usu_deID8 = ""
                        displaystr = "Introduzca su ID:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = id_usu_deID8
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                    Case Else
                        id_usu_deID8 = id_usu_deID8 & Key
                        displaystr = "Introduzca su ID:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = id_usu_deID8
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                End Select
            ' Password entry for the door path. "B" discards the ID too and returns to ID entry,
            ' so both must be typed again.
            Case "0,1,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID8 = ""
                        displaystr = "Introduzca su ID:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = id_usu_deID8
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,1,2,1"
                    Case "A"

                        ' The typed characters are compared as strings with pass_usu_term8. A
                        ' match leads to "0,1,2,2,si" and the welcome. A mismatch shows "Password
                        ' Incorrecto" and returns to idle with Timer14 on.
                        If pass_usu_depass8 = pass_usu_term8 Then
                            num_menu_term_8 = "0,1,2,2,si"
                            CodeSearch8(id_usu_term8, nom_usu_term8)
                            ShowWelcome8(nom_usu_term8)
                        Else
                            displaystr = "Password Incorrecto"
                            displayKBstr = StringLen20(displaystr)
                            displaystr = ""
                            displaystr = StringLen20(displaystr)
                            sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                            num_menu_term_8 = "0"
                            Timer14.Enabled = True
                        End If
                    Case "F"
                        pass_usu_depass8 = ""
                        displaystr = "Introduzca Password:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = pass_usu_depass8
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                    ' Each other key is appended to the password buffer.
                    Case Else
                        pass_usu_depass8 = pass_usu_depass8 & Key
                        displaystr = "Introduzca Password:"
                        displayKBstr = StringLen20(displaystr)
                        ' The password is never shown; the second row gets one "*" per typed
                        ' character. The row is rebuilt in the local displaystr2, which starts as
                        ' Nothing on every call, so typing 4, 7 and 1 shows "***".
                        strlen = Len(pass_usu_depass8)
                        For i = 1 To strlen
                            displaystr2 = displaystr2 & "*"
                        Next
                        displaystr = displaystr2
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                End Select
            ' Menu item 4 (clock-in), between "0,1" and "0,3". "A" opens a submenu that chooses
            ' fingerprint or password.
            Case "0,2"
                Select Case Key
                    Case "C"
                        displaystr = ">3.- Acceso"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "4.- Fichaje"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,1"
                    Case "D"
                        displaystr = "4.- Fichaje"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ">5.- Salir"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,3"
                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                    Case "A"
                        displaystr = ">4.1.- Por Huella"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "4.2.- Por Password"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,2,1"
                End Select
            ' Submenu choice 4.1 (fingerprint): "A" starts identification, "D" moves to 4.2 and
            ' "B" returns to item 4. "C" has no case here, so it is ignored.
            Case "0,2,1"
                Select Case Key
                    Case "D"
                        displaystr = "4.1.- Por Huella"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ">4.2.- Por Password"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,2,2"
                    Case "B"
                        displaystr = ">4.- Fichaje"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "5.- Salir"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,2"
                    Case "A"
                        iniciar_identificacion_term8(8)

                End Select
            ' Choice 4.2 (password): "A" asks for an ID and "C" moves back up to 4.1.
            Case "0,2,2"
                Select Case Key
                    Case "C"
                        displaystr = ">4.1.- Por Huella"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "4.2.- Por Password"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,2,1"
                    Case "B"
                        displaystr = ">4.- Fichaje"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "5.- Salir"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,2"
                    Case "A"
                        displaystr = "Introduzca su ID:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ""
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,2,2,1"
                End Select
            ' ID entry for the clock-in path. It mirrors "0,1,2,1", but "B" returns to the 4.2
            ' submenu and a successful lookup leads to "0,2,2,2". In shortcut mode this state is
            ' not exempt, so its keys are taken by the shortcut instead.
            Case "0,2,2,1"
                Select Case Key
                    Case "B"
                        displaystr = "4.1.- Por Huella"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = ">4.2.- Por Password"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,2,2"

                    Case "A"
                        ' Same rule as the door path: stay put if the lookup set state "0";
                        ' otherwise start password entry with an empty buffer.
                        obtener_Datos_usuario_por_password8(id_usu_deID8)
                        If num_menu_term_8 = "0" Then

                        Else
                            num_menu_term_8 = "0,2,2,2"
                            pass_usu_depass8 = ""
                            displaystr = "Introduzca Password:"
                            displayKBstr = StringLen20(displaystr)
                            displaystr = pass_usu_depass8
                            sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        End If

                    Case "F"
                        id_usu_deID8 = ""
                        displaystr = "Introduzca su ID:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = id_usu_deID8
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                    Case Else
                        id_usu_deID8 = id_usu_deID8 & Key
                        displaystr = "Introduzca su ID:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = id_usu_deID8
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                End Select
            ' Password entry for the clock-in path, handled like "0,1,2,2". The difference is that
            ' a match goes to "0,2,2,2,si", the same state the incident path uses after a
            ' successful record.
            Case "0,2,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID8 = ""
                        displaystr = "Introduzca su ID:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = id_usu_deID8
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,2,2,1"
                    Case "A"
                        ' The comparison is a plain string match against pass_usu_term8. A failure
                        ' returns to idle rather than to the ID prompt.
                        If pass_usu_depass8 = pass_usu_term8 Then
                            num_menu_term_8 = "0,2,2,2,si"
                            CodeSearch8(id_usu_term8, nom_usu_term8)
                            ShowWelcome8(nom_usu_term8)
                        Else
                            displaystr = "Password Incorrecto"
                            displayKBstr = StringLen20(displaystr)
                            displaystr = ""
                            displaystr = StringLen20(displaystr)
                            sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                            num_menu_term_8 = "0"
                            Timer14.Enabled = True
                        End If
                    Case "F"
                        pass_usu_depass8 = ""
                        displaystr = "Introduzca Password:"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = pass_usu_depass8
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                    Case Else
                        pass_usu_depass8 = pass_usu_depass8 & Key
                        displaystr = "Introduzca Password:"
                        displayKBstr = StringLen20(displaystr)
                        ' Same masking as the door path: one "*" per typed character, built from
                        ' an empty local each time.
                        strlen = Len(pass_usu_depass8)
                        For i = 1 To strlen
                            displaystr2 = displaystr2 & "*"
                        Next
                        displaystr = displaystr2
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)

                End Select
            ' Item 5 (exit) is last in the list, so "D" has no case here, and "A" and "B" both
            ' return to idle.
            Case "0,3"
                Select Case Key
                    Case "C"
                        displaystr = ">4.- Fichaje"
                        displayKBstr = StringLen20(displaystr)
                        displaystr = "5.- Salir"
                        displaystr = StringLen20(displaystr)
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                        num_menu_term_8 = "0,2"
                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                    Case "A"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                End Select
            ' Password check for a state this handler never enters itself. Keys are collected and
            ' shown masked, and here "F" cancels to idle instead of clearing the entry.
            Case "0,4"
                Select Case Key
                    Case "B"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                        pass_usu_depass8 = ""
                    Case "A"
                        ' A match sets "0,1,2,si". Both outcomes clear the typed password, so it
                        ' never carries over to the next entry.
                        If pass_usu_depass8 = pass_usu_term8 Then
                            num_menu_term_8 = "0,1,2,si"
                            pass_usu_depass8 = ""
                        Else
                            ' On a mismatch the state becomes "0,1,2,no" rather than "0",
                            ' tTOutFinMis is set to 10 and Timer14 is restarted.
                            displaystr = "Password Incorrecto"
                            displayKBstr = StringLen20(displaystr)
                            displaystr = ""
                            displaystr = StringLen20(displaystr)
                            sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                            num_menu_term_8 = "0,1,2,no"
                            pass_usu_depass8 = ""
                            tTOutFinMis = 10
                            Timer14.Enabled = True
                        End If
                    Case "F"
                        Timer14.Enabled = True
                        num_menu_term_8 = "0"
                        pass_usu_depass8 = ""
                    ' Unhandled keys are appended to the password and shown as asterisks, like the
                    ' other password states.
                    Case Else
                        pass_usu_depass8 = pass_usu_depass8 & Key
                        displaystr = "Introduzca Password:"
                        displayKBstr = StringLen20(displaystr)
                        strlen = Len(pass_usu_depass8)
                        For i = 1 To strlen
                            displaystr2 = displaystr2 & "*"
                        Next
                        displaystr = displaystr2
                        sRespuesta = KBIOMAXctl8.WriteDisplay(displayKBstr & displaystr)
                End Select
            ' Any other state ignores the key, though Timer14 has still been stopped and the
            ' counters reset at the top.
            Case Else
        End Select

    End Sub
#End Region

End Class
