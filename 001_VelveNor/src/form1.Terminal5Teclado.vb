' Drives terminal 5's keypad and two-line display as a menu state machine. The current screen is
' the string num_menu_term_5, which is shared with the identification and lookup routines the
' handler calls. Each key press first stops Timer6 and zeroes w5 and timeout_t5. Then, when tt5
' shows "1" and the terminal is not in one of the excluded entry states, a first switch sends the
' key straight to DNI entry, ID entry or identification, and usually exits. Otherwise a second
' switch on the current state reads the key: C and D move through a five-item menu, A confirms, B
' backs out or returns to idle "0", F clears a typed field, and other keys are added as data.
' Every screen change sends both lines in one WriteDisplay call, and password screens compare the
' typed text with pass_usu_term5 before showing the welcome.
Imports NitgenAPI
Imports System.Management
Imports VelveNor.Datos

Imports KNet

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every key reported by KBIOMAXctl5, and Key arrives as a string. Per the branch
    ''' comments, A is OK, B is escape, C is left, D is right and F is clear, while other keys are
    ''' data. Nothing is kept in locals between presses; all progress lives in form fields such as
    ''' num_menu_term_5, cod_acc_term_5, id_usu_deID5 and pass_usu_depass5.
    ''' </summary>
    Private Sub KBIOMAXctl5_OnKey(ByVal Key As String) Handles KBIOMAXctl5.OnKey
        'TERMINAL NUMERO 5
        Dim retorno As Byte
        ' The display takes its two text lines joined into one string; most screens run each line
        ' through StringLen20 before joining them.
        Dim Txt4pantL1 As String
        Dim Txt4pantL2 As String

        ' Switched off on every key, so it stays off while the user moves through menus. Only the
        ' branches that end in idle, an error or a refusal switch it back on.
        Timer6.Enabled = False
        ' Both counters are zeroed on every key press, before any branch is chosen.
        w5 = 0 'reset WATCHBOX
        timeout_t5 = 0 'cuenta atrás de usuario inactivo

        ' Gate for the standard screen. It runs only while tt5 shows "1" and the state is none of
        ' the four listed ones, so digits typed into those entry screens reach their own cases
        ' below instead of restarting identification.
        If tt5.Text = "1" And num_menu_term_5 <> "0,4" And num_menu_term_5 <> "0,1,2,1" And num_menu_term_5 <> "0,1,2,2" And num_menu_term_5 <> "DNI_1" Then '0,4 es el menu del pin de seguridad que se pide para cerrar la app desde un botón, esta generalmente oculto
            Select Case Key
                Case "D" 'tecla derecha
                    ' DNI entry is offered only when the permitir_dni setting is exactly "1"; any
                    ' other value shows a refusal and returns to idle.
                    If My.Settings.permitir_dni = "1" Then
                        Txt4pantL1 = "Introduzca su DNI"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ""
                        puerta5 = 5 ' puerta estandar de acceso, por la que se acceda las personas desde fuera, evita que salgan
                        ' Buffer for the typed DNI, cleared so that digits from an earlier attempt
                        ' are not reused.
                        DNI_usu_deID5 = ""
                        cod_acc_term_5 = ""
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        ' There is no Exit Sub here, so execution falls into the second Select
                        ' with Key still "D". The DNI_1 case ignores D, so the key that opened the
                        ' screen is not added as a digit.
                        num_menu_term_5 = "DNI_1"
                    Else
                        Txt4pantL1 = "    SISTEMA DNI     "
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "    NO PERMITIDO    "
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        ' The refusal leaves the terminal idle at "0" with Timer6 running again,
                        ' and Exit Sub keeps the key from reaching the state switch.
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                        cod_acc_term_5 = ""
                        Exit Sub
                    End If
                Case "C" 'tecla izquierda  
                    ' The left key jumps straight to ID entry by code, the same "0,1,2,1" state
                    ' reached through menu item 3 and choice 2, so the digits that follow build
                    ' id_usu_deID5.
                    Txt4pantL1 = "Introduzca su ID:"
                    Txt4pantL1 = StringLen20(Txt4pantL1)
                    Txt4pantL2 = ""
                    puerta5 = 5 ' puerta estandar de acceso, por la que se acceda las personas desde fuera, evita que salgan
                    id_usu_deID5 = ""
                    retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                    num_menu_term_5 = "0,1,2,1"
                    Exit Sub
                Case Else
                    ' Any other key, including digits, A and B, starts identification for door 5.
                    ' The state is set before the call, so whatever state the call sets is not
                    ' overwritten afterwards.
                    num_menu_term_5 = "0,1,2" 'menu para fichar desde el estandar
                    puerta5 = 5
                    iniciar_identificacion_term5(5)
                    Exit Sub
            End Select
        End If

        ' Second stage, where the meaning of Key depends on the screen being shown. States with no
        ' case here, such as those ending in ",si" or ",no", ignore keys in this switch.
        Select Case num_menu_term_5
            ' Collects a DNI one key at a time in cod_acc_term_5.
            Case "DNI_1"
                Select Case Key
                    Case "B" ' se ha pulsado botón escape
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                        cod_acc_term_5 = ""
                    Case "A" ' se ha pulsado enter(ok), buscamos la persona en la base da datos para comprobar que está en nuestra empresa!
                        ' An empty DNI on OK is treated like escape: the terminal goes back to
                        ' idle without a lookup.
                        If cod_acc_term_5 = "" Then
                            Timer6.Enabled = True
                            num_menu_term_5 = "0"
                            cod_acc_term_5 = ""
                            Exit Sub
                        End If
                        ' The state changes before UserIdentify_DNI5 runs, so any state that call
                        ' sets is kept. The DNI is passed as typed; for example, keys 1, 2, 3 and
                        ' then A pass "123".
                        num_menu_term_5 = "0,1,2"
                        UserIdentify_DNI5(cod_acc_term_5)
                    ' Navigation keys do nothing here, so they never end up inside the DNI.
                    Case "F", "E", "D", "C"
                    Case Else
                        ' Each data key is appended and the whole buffer redrawn on the second
                        ' line; for example, after 4 and then 5 the line shows "45".
                        cod_acc_term_5 = cod_acc_term_5 & Key
                        Txt4pantL1 = "Introduzca su DNI"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = cod_acc_term_5
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                End Select
            Case "0"
                ' Idle state. The typed ID and password buffers are cleared on every key handled
                ' here, so no partial input survives a return to idle.
                id_usu_deID5 = "" ' cogida del fichero TXT
                pass_usu_depass5 = ""
                Select Case Key
                    Case "B" ' se ha pulsado botón escape
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                    Case "A" ' se ha pulsado enter(ok)
                        num_menu_term_5 = "0,2,1" '0,2,1 ES LA PANTALLA DE INCIDENCIAS
                        ' OK from idle starts identification with the state already set to the
                        ' string that the "Por Huella" screen uses further down.
                        iniciar_identificacion_term5(5)
                    Case "C" 'se ha pulsado el gorro
                        ' The left key in idle skips the menu and asks for a door number directly.
                        Txt4pantL1 = "3.1.- Puerta Numero?"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ""
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,1,1"
                    Case Else
                        ' Any other key opens the main menu with item 1 selected.
                        Txt4pantL1 = ">1.- Incidencia"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "2.- Incidencia Temporizada"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,0"
                End Select
            Case "0,0" 'PANTALLA DE INCIDENCIAS
                ' The ">" marks the selected line. The menu is a chain of states: "0,0" (items
                ' 1-2), "0,0b" (2-3), "0,1" (3-4), "0,2" (4-5) and "0,3" (item 5 selected on the
                ' lower line). D moves one step down the chain and C one step up; C on item 1
                ' simply redraws the same screen.
                Select Case Key
                    Case "C" 'se ha pulsado el gorro
                        Txt4pantL1 = ">1.- Incidencia"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "2.- Incidencia Temporizada"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,0"
                    Case "D" 'se ha pulsado la derecha
                        Txt4pantL1 = ">2.- Incidencia Temporizada"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "3.- Acceso"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,0b"
                    Case "B"
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                    Case "A"
                        ' OK on item 1 asks for the incidence number.
                        Txt4pantL1 = "1.1.- N. Incidencia?"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ""
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,0,1"
                End Select
            Case "0,0,1"
                ' One key is taken as the whole incidence number and the screen moves on at once,
                ' so only single-character numbers can be entered.
                Select Case Key
                    Case "B"
                        Txt4pantL1 = ">1.- Incidencia"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "2.- Incidencia Temporizada"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,0"
                    ' A, C and F are ignored here, so they are never stored as an incidence
                    ' number.
                    Case "A", "C", "F"

                    Case Else
                        Txt4pantL1 = "Incidencia N. " & Key
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "Ponga huella o Tarjeta"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        ' For example, key 7 stores "7" in inci_term5 and the top line shows
                        ' "Incidencia N. 7".
                        inci_term5 = Key
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,0,2"
                End Select
            Case "0,0,2"
                ' Waits for identification: OK starts it, and escape drops the incidence and goes
                ' idle.
                Select Case Key
                    Case "A"
                        iniciar_identificacion_term5(5)
                    Case "B"
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                End Select
            Case "0,0,2,1"
                ' No branch in this handler enters this state. OK records the punch for
                ' id_usu_term5, which is converted with Int before the call.
                Select Case Key
                    Case "A" ' verificado OK, mostramos bienvenida
                        Call anotar_fichaje5(Int(id_usu_term5))
                        ' seg_fich5 is read after anotar_fichaje5, and the welcome appears only
                        ' when it is "1". It is then reset to "0", so the same flag cannot trigger
                        ' a second welcome.
                        If seg_fich5 = "1" Then
                            num_menu_term_5 = "0,2,2,2,si"
                            CodeSearch5(id_usu_term5, nom_usu_term5)
                            Call ShowWelcome5(nom_usu_term5)
                            seg_fich5 = "0"
                        Else
                        End If
                    Case "B"
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                End Select
            Case "0,0b"
                ' Menu with item 2 (timed incidence) selected.
                Select Case Key
                    Case "C"
                        Txt4pantL1 = ">1.- Incidencia"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "2.- Incidencia Temporizada"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,0"
                    Case "D"
                        Txt4pantL1 = ">3.- Acceso"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "4.- Fichaje"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,1"
                    Case "B"
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                    Case "A"
                        ' Item 2 asks for a timed incidence number, handled like item 1 but in the
                        ' "0,0b,…" states.
                        Txt4pantL1 = "2.1.- N. Incidencia T?"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ""
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,0b,1"
                End Select
            Case "0,0b,1"
                ' Works like the single-key capture in "0,0,1", except that A, C, D, E and F are
                ' all ignored.
                Select Case Key
                    Case "B"
                        Txt4pantL1 = ">2.- Incidencia Temporizada"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "3.- Acceso"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,0b"
                    Case "A", "C", "D", "E", "F"

                    Case Else
                        Txt4pantL1 = "Incidencia T. N. " & Key
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "Ponga huella o Tarjeta"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        ' The number is stored in the same inci_term5 field that item 1 uses, so
                        ' whichever path ran last sets its value.
                        inci_term5 = Key
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,0b,2"
                End Select
            Case "0,0b,2"
                Select Case Key
                    Case "A"
                        iniciar_identificacion_term5(5)
                    Case "B"
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                End Select
            Case "0,0b,2,1"
                ' Unlike "0,0,2,1", OK here only records the punch: the state is left unchanged
                ' and no welcome is shown.
                Select Case Key
                    Case "A" ' verificado OK, mostramos bienvenida
                        Call anotar_fichaje5(Int(id_usu_term5))
                    Case "B"
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                End Select
            Case "0,1"
                ' Menu with item 3 (Acceso) selected; OK asks for a door.
                Select Case Key
                    Case "C"
                        Txt4pantL1 = ">2.- Incidencia Temporizada"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "3.- Acceso"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,0b"
                    Case "D"
                        Txt4pantL1 = ">4.- Fichaje"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "5.- Salir"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,2"
                    Case "B"
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                    Case "A"
                        Txt4pantL1 = "3.1.- Puerta Numero?"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ""
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,1,1"
                End Select
            Case "0,1,1"
                ' Door number entry, where one data key becomes the door.
                Select Case Key
                    Case "B"
                        Txt4pantL1 = ">3.- Acceso"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "4.- Fichaje"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,1"
                    Case "A", "C", "F", "D", "E"

                    Case Else
                        ' Int turns the key text into a number; for example, key 3 sets puerta5 to
                        ' 3 and the title reads "puerta N.3 Escoja:".
                        puerta5 = Int(Key)
                        Txt4pantL1 = "puerta N." & Key & " Escoja:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "1.Hue 2.Cod 3.Tarj"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,1,2" ' no sirve para el signo menos(borrar)
                End Select
            Case "0,1,2"
                ' Method choice for the chosen door: 1 is fingerprint, 2 is code and 3 is card; B
                ' goes back to the door prompt.
                Select Case Key
                    Case "B"
                        Txt4pantL1 = "3.1.- Numero de Puerta?"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ""
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,1,1"
                    ' The argument passed is 5 both here and on OK, while the door the user chose
                    ' stays in puerta5.
                    Case "1"
                        iniciar_identificacion_term5(5)
                    Case "3"
                        ' The card choice only changes the display. The state stays "0,1,2", so
                        ' the next key is still read as a method choice.
                        Txt4pantL1 = "Pase su Tarjeta:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ""
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                    Case "2"
                        Txt4pantL1 = "Introduzca su ID:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ""
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,1,2,1"
                    Case "A" ' verificado OK, ya podemos pedir el password o OK
                        iniciar_identificacion_term5(5)
                End Select
            Case "0,1,2,1"
                ' ID entry for the Acceso path: digits build id_usu_deID5, F clears it and B
                ' returns to the method choice.
                Select Case Key
                    Case "B"
                        ' puerta5 is an integer here and is joined into the title; for example,
                        ' door 3 gives "Puerta N.3 Escoja:".
                        Txt4pantL1 = "Puerta N." & puerta5 & " Escoja:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "1.Hue 2.Cod 3.Tarj"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,1,2"
                    Case "A" ' se ha pulsado OK
                        'sacamos los datos del usuario del fichero de textp(Crados por el txt de la tienda central con los datos de los usuarios)
                        obtener_Datos_usuario_por_password5(id_usu_deID5)
                        'Ahora ya tenemos los datos del usuario segun el id que nos ha entrado por teclado
                        'controlamos si hay algún problema por el camino.
                        If num_menu_term_5 <> "0" Then ' num 0 es error de lectura deld fichero TXT, eso no deberia de pasar nunca, pero por seguridad
                            ' Reached only when the lookup left the state other than "0". The
                            ' password buffer is emptied before the prompt, so the comparison uses
                            ' only the user's new keys.
                            num_menu_term_5 = "0,1,2,2"
                            pass_usu_depass5 = ""
                            Txt4pantL1 = "Introduzca Password:"
                            Txt4pantL1 = StringLen20(Txt4pantL1)
                            Txt4pantL2 = pass_usu_depass5
                            retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        Else
                        End If
                    Case "F"
                        id_usu_deID5 = ""
                        Txt4pantL1 = "Introduzca su ID:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = id_usu_deID5
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                    Case Else
                        ' For example, keys 4, 2 and then A pass "42" to the user lookup.
                        id_usu_deID5 = id_usu_deID5 & Key
                        Txt4pantL1 = "Introduzca su ID:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = id_usu_deID5
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                End Select
            Case "0,1,2,2"
                ' Password entry for Acceso; B goes back to ID entry with the ID cleared.
                Select Case Key
                    Case "B"
                        id_usu_deID5 = ""
                        Txt4pantL1 = "Introduzca su ID:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = id_usu_deID5
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,1,2,1"
                    Case "A"
                        ' Exact string comparison with pass_usu_term5, which this handler never
                        ' sets; for example, a typed "1234" matches only a stored "1234".
                        If pass_usu_depass5 = pass_usu_term5 Then
                            ' The ",si" state has no case in this switch, so after the welcome any
                            ' further keys reach only the gate at the top.
                            num_menu_term_5 = "0,1,2,2,si"
                            CodeSearch5(id_usu_term5, nom_usu_term5)
                            Call ShowWelcome5(nom_usu_term5)
                        Else
                            ' A wrong password shows the message and goes idle with Timer6 on, so
                            ' the user has to start again from the menu.
                            Txt4pantL1 = "Password Incorrecto"
                            Txt4pantL1 = StringLen20(Txt4pantL1)
                            Txt4pantL2 = ""
                            Txt4pantL2 = StringLen20(Txt4pantL2)
                            retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                            num_menu_term_5 = "0"
                            Timer6.Enabled = True
                        End If
                    Case "F"
                        ' F clears only the password; the ID already accepted is kept.
                        pass_usu_depass5 = ""
                        Txt4pantL1 = "Introduzca Password:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = pass_usu_depass5
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                    Case Else
                        ' Each key is added to the plain-text buffer, which is what the comparison
                        ' on OK uses, while the display shows only the mask.
                        pass_usu_depass5 = pass_usu_depass5 & Key
                        Txt4pantL1 = "Introduzca Password:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        ' Masking shows one "*" per character typed, e.g. "1234" shows "****".
                        ' asteriscos starts as Nothing, which VB concatenation treats as empty, so
                        ' the count is exact.
                        Dim len_pass25 As Integer
                        Dim z25 As Integer
                        Dim asteriscos As String
                        len_pass25 = Len(pass_usu_depass5)
                        For z25 = 1 To len_pass25
                            asteriscos = asteriscos & "*"
                        Next z25
                        Txt4pantL2 = asteriscos
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                End Select
            Case "0,2"
                ' Menu with item 4 (Fichaje) selected; D moves to "0,3", where item 5 is selected
                ' on the lower line.
                Select Case Key
                    Case "C"
                        Txt4pantL1 = ">3.- Acceso"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "4.- Fichaje"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,1"
                    Case "D"
                        Txt4pantL1 = "4.- Fichaje"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ">5.- Salir"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,3"
                    Case "B"
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                    Case "A"
                        Txt4pantL1 = ">4.1.- Por Huella"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "4.2.- Por Password"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,2,1"
                End Select
            Case "0,2,1"
                ' Fichaje submenu with fingerprint selected: OK starts identification, and D moves
                ' to the password option.
                Select Case Key
                    Case "D"
                        Txt4pantL1 = "4.1.- Por Huella"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ">4.2.- Por Password"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,2,2"
                    Case "B"
                        Txt4pantL1 = ">4.- Fichaje"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "5.- Salir"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,2"
                    Case "A"
                        iniciar_identificacion_term5(5)
                End Select
            Case "0,2,2"
                ' Password option selected: OK opens ID entry in "0,2,2,1", and C moves back up to
                ' fingerprint.
                Select Case Key
                    Case "C"
                        Txt4pantL1 = ">4.1.- Por Huella"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "4.2.- Por Password"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,2,1"
                    Case "B"
                        Txt4pantL1 = ">4.- Fichaje"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "5.- Salir"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,2"
                    Case "A"
                        Txt4pantL1 = "Introduzca su ID:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ""
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,2,2,1"
                End Select
            Case "0,2,2,1"
                ' The same ID entry as "0,1,2,1" but on the Fichaje path; B returns to the submenu
                ' with the password option selected.
                Select Case Key
                    Case "B"
                        Txt4pantL1 = "4.1.- Por Huella"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = ">4.2.- Por Password"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,2,2"
                    Case "A" ' se ha pulsado OK
                        'sacamos los datos del usuario del fichero de texto(Crados por el txt de la tienda central con los datos de los usuarios)
                        obtener_Datos_usuario_por_password5(id_usu_deID5)
                        If num_menu_term_5 <> "0" Then ' num 0 es error de lectura deld fichero TXT, eso no deberia de pasar nunca, pero por seguridad
                            ' Moves to password entry only when the lookup left the state other
                            ' than "0", and empties the password buffer first.
                            num_menu_term_5 = "0,2,2,2"
                            pass_usu_depass5 = ""
                            Txt4pantL1 = "Introduzca Password:"
                            Txt4pantL1 = StringLen20(Txt4pantL1)
                            Txt4pantL2 = pass_usu_depass5
                            retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        Else
                        End If

                    Case "F"
                        id_usu_deID5 = ""
                        Txt4pantL1 = "Introduzca su ID:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = id_usu_deID5
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                    Case Else
                        ' Digits add to the ID exactly as on the Acceso path; F clears the ID and
                        ' keeps the state.
                        id_usu_deID5 = id_usu_deID5 & Key
                        Txt4pantL1 = "Introduzca su ID:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = id_usu_deID5
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                End Select
            Case "0,2,2,2"
                ' Password check for Fichaje. It mirrors "0,1,2,2" except that a match sets
                ' "0,2,2,2,si".
                Select Case Key
                    Case "B"
                        id_usu_deID5 = ""
                        Txt4pantL1 = "Introduzca su ID:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = id_usu_deID5
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,2,2,1"
                    Case "A"
                        ' The same exact comparison with pass_usu_term5 as on the Acceso path.
                        If pass_usu_depass5 = pass_usu_term5 Then
                            num_menu_term_5 = "0,2,2,2,si"
                            CodeSearch5(id_usu_term5, nom_usu_term5)
                            Call ShowWelcome5(nom_usu_term5)
                        Else
                            Txt4pantL1 = "Password Incorrecto"
                            Txt4pantL1 = StringLen20(Txt4pantL1)
                            Txt4pantL2 = ""
                            Txt4pantL2 = StringLen20(Txt4pantL2)
                            retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                            num_menu_term_5 = "0"
                            Timer6.Enabled = True
                        End If
                    Case "F"
                        pass_usu_depass5 = ""
                        Txt4pantL1 = "Introduzca Password:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = pass_usu_depass5
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                    Case Else
                        pass_usu_depass5 = pass_usu_depass5 & Key
                        Txt4pantL1 = "Introduzca Password:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        ' Masked as on the Acceso password screen, with one asterisk per character
                        ' typed.
                        Dim len_pass25 As Integer
                        Dim z25 As Integer
                        Dim asteriscos As String
                        len_pass25 = Len(pass_usu_depass5)
                        For z25 = 1 To len_pass25
                            asteriscos = asteriscos & "*"
                        Next z25
                        Txt4pantL2 = asteriscos
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                End Select
            Case "0,3"
                ' Item 5 (Salir) selected. OK and escape both just return to idle with Timer6 on,
                ' and C moves back to item 4.
                Select Case Key
                    Case "C"
                        Txt4pantL1 = ">4.- Fichaje"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        Txt4pantL2 = "5.- Salir"
                        Txt4pantL2 = StringLen20(Txt4pantL2)
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                        num_menu_term_5 = "0,2"
                    Case "B"
                        Timer6.Enabled = True
                        num_menu_term_5 = "0"
                    Case "A"
                        Timer6.Enabled = True
                        num_menu_term_5 = "0" 'no se deberia de tomar la salida, por que estamos fuera de horas y no deja salir al usuario, me refiero en incidencias no conocidas
                End Select
            Case "0,4"
                ' Password check for the "0,4" screen. No branch in this handler enters "0,4", and
                ' the gate excludes it, so its digits reach this case.
                Select Case Key
                    Case "B" ' se ha pulsado botón escape
                        Timer6.Enabled = True ' eso no debería pasar nunca ya que el Password ya lo tenemos metido
                        num_menu_term_5 = "0"
                        pass_usu_depass5 = "" 'reseteamos el password por seguridad anula ok.
                    Case "A" ' se ha pulsado enter(ok)
                        ' On a match the state becomes "0,1,2,si" and the buffer is wiped; nothing
                        ' else happens in this handler.
                        If pass_usu_depass5 = pass_usu_term5 Then
                            num_menu_term_5 = "0,1,2,si"
                            pass_usu_depass5 = ""
                        Else
                            Txt4pantL1 = "Password Incorrecto"
                            Txt4pantL1 = StringLen20(Txt4pantL1)
                            Txt4pantL2 = ""
                            Txt4pantL2 = StringLen20(Txt4pantL2)
                            retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                            ' On a mismatch the state becomes "0,1,2,no", the buffer is wiped,
                            ' tTOutFinMis is set to 10 and Timer6 restarts.
                            num_menu_term_5 = "0,1,2,no"
                            pass_usu_depass5 = ""
                            tTOutFinMis = 10
                            Timer6.Enabled = True
                        End If
                    Case "F" ' borrar
                        ' Unlike on the other password screens, F here abandons the whole entry
                        ' and goes idle instead of clearing the field.
                        Timer6.Enabled = True ' eso no debería pasar nunca ya que el Password ya lo tenemos metido
                        num_menu_term_5 = "0"
                        pass_usu_depass5 = "" 'reseteamos el password por seguridad anula ok.
                    Case Else ' insertar caracter en la password
                        pass_usu_depass5 = pass_usu_depass5 & Key
                        Txt4pantL1 = "Introduzca Password:"
                        Txt4pantL1 = StringLen20(Txt4pantL1)
                        ' The same asterisk masking as before; for example, three keys show "***".
                        Dim len_pass5 As Integer
                        Dim z5 As Integer
                        Dim asteriscos As String
                        len_pass5 = Len(pass_usu_depass5)
                        For z5 = 1 To len_pass5
                            asteriscos = asteriscos & "*"
                        Next z5
                        Txt4pantL2 = asteriscos
                        retorno = KBIOMAXctl5.WriteDisplay(Txt4pantL1 & Txt4pantL2)
                End Select
        End Select
    End Sub

End Class
