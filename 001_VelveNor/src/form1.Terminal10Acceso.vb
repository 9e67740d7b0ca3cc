Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Private acc_10_ok As Boolean
    Private APBDF_10 As String  'antipassback, almacena el tipo de acceso, entrada, es decir que entra
    'al trabajo o he entrado a un recinto en otra puerta, salida, es decir he salido del trabajo o recinto al que he enytrado
    Public imagen_u_t_10() As Byte
    Private fecha_limite10 As Date
    Private b2enprocesoa10 As Boolean
    Private tipo10 As String 'tipo de login, comprobacion o fichaje para saber a donde tenemos que ir a parar
    Private max_acc_dia_10 As Integer
    Private max_acc_mes_10 As Integer
    'para controlar la entrada de zona de cada usuario, en funcion de los horarios
    ' si1 = 1 significa que tiene permiso para esa zona 1 y si1 = 0 significaDenegado para esta zona 1
    ' para tener el valor del horario a partir del dia 18/10/2017 que es de 60bytes con .00,.05,.10...

    Private pass_usu_term10 As String
    ' variable para ver si hay un usuario al otro lado del panel Digital y del que nos da el ID
    Private puerta10 As String

    ''' <summary>
    ''' Returns True when access is granted and False on every refusal, on an unidentified user, on
    ''' a failed query and when no row matches.
    ''' </summary>
    Private Function CodeSearch10(ByVal xSearch As String, ByVal nombre As String) As Boolean
        ' funcion que comprueba en la base de datos el numero que me ha dado el terminal y comprueba si hay alguien con ese id, si es asi le abre las puertas
        'y si no es asi, le rechazo el acceso, siendo tambien  comprueba a que zona tiene acceso
        ' comprobando si tiene permitido comprobar o fichar
        Dim xReader As IDataReader
        Dim esta_activo As Integer
        Dim mycommand As MySqlCommand
        Dim pases10 As Integer
        ' An unidentified user stops here, before the database is touched, so the result stays
        ' False.
        If id_usu_term10 = "----" Then
            nom_usu_term10 = "Usuario No Identificado"
            Exit Function
        End If

        ' codigo para acceder a la bbdd
        'leer el usuario con el identificador que me han pasado en el modulo bbdd, la funcion de donde me llaman

        If Not dbCon Is Nothing Then dbCon.Close()
        ' Each lookup reopens the connection. It is closed again at the end, and on the path where
        ' antipassback is off.
        dbCon.Open()

        'consulto el usuario en la bd de datos
        mycommand = New MySqlCommand
        mycommand.Connection = dbCon
        mycommand.CommandText = "SELECT * FROM usuarios where id = @id"
        mycommand.Parameters.AddWithValue("@id", xSearch)
        mycommand.CommandType = CommandType.Text
        'coger el lector y guardarlo en la variable

        Try
            ' A failed query is logged as a notification and the function returns False without
            ' writing to the display.
            xReader = mycommand.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString(), "0")
            dbCon.Close()
            Exit Function
        End Try


        ' When no user has this id the loop never runs, and the function returns False without
        ' showing anything on the terminal.
        Try
        Do While xReader.Read()
            Try
                fecha_limite10 = xReader("fecha_limite")
            Catch ex As Exception
                fecha_limite10 = Date.MaxValue 'para que no de error, si tiene valor lo guardaremos allí
            End Try

            'aqui almaceno el numero maximo de accesos al dia/mes que puede hacer un usuario 


            Try
                max_acc_dia_10 = xReader("Numero_Accesos_maximos_dia")

            Catch ex As Exception
                max_acc_dia_10 = 0
            End Try

            Try
                max_acc_mes_10 = xReader("Numero_Accesos_maximos_mes")

            Catch ex As Exception
                max_acc_mes_10 = 0
            End Try


            Try
                imagen_u_t_10 = xReader("imagen")
            Catch ex As Exception
                imagen_u_t_10 = Nothing
            End Try
            ' Almaceno la imagen que tengo del usuario. cuando el display tenga esa opcion funcionando, la pondré.

            ' verificamos si el usuario tiene algun permiso concedido fuera del fecha limite y que por tanto vamos a concederle
            Try
                ' The pass count extends the deadline in days. This must run after fecha_limite10
                ' is read. Example: limit 10 March plus 3 passes gives 13 March, and the user is
                ' still admitted on the 13th because the check below is strictly earlier than
                ' today.
                pases10 = xReader("pases_fuera_fecha")
                fecha_limite10 = fecha_limite10.AddDays(pases10)
            Catch ez As Exception

            End Try
            '****************************************************************************************

            pass_usu_term10 = xReader("password")
            Try

                ' If the name cannot be read the result is set to False, but the checks below
                ' still run and can set it again.
                textcompro2.Text = xReader("nombre") & " " & xReader("apellidos")
                nom_usu_term10 = xReader("nombre") & " " & xReader("apellidos")

                id_usu_term10 = xSearch
            Catch ex As Exception
                CodeSearch10 = False
            End Try


            ' These reads have no Try, so a missing or non-convertible column raises out of the
            ' function.
            nhorariora = xReader("HORARIO") ' almaceno el horario que debe de coger el terminal

            ' almacenamos el aviso de zona si puede pasar o no a las zonas
            siaccz1 = xReader("az1")
            haccz1 = xReader("hz1")
            siaccz2 = xReader("az2")
            haccz2 = xReader("hz2")
            siaccz3 = xReader("az3")
            haccz3 = xReader("hz3")
            siaccz4 = xReader("az4")
            haccz4 = xReader("hz4")
            siaccz5 = xReader("az5")
            haccz5 = xReader("hz5")
            siaccz6 = xReader("az6")
            haccz6 = xReader("hz6")
            siaccz7 = xReader("az7")
            haccz7 = xReader("hz7")
            siaccz8 = xReader("az8")
            haccz8 = xReader("hz8")
            siaccz9 = xReader("az9")
            haccz9 = xReader("hz9")
            siaccz10 = xReader("az10")
            haccz10 = xReader("hz10")
            siaccz11 = xReader("az11")
            haccz11 = xReader("hz11")
            siaccz12 = xReader("az12")
            haccz12 = xReader("hz12")
            siaccz13 = xReader("az13")
            haccz13 = xReader("hz13")
            siaccz14 = xReader("az14")
            haccz14 = xReader("hz14")
            siaccz15 = xReader("az15")
            haccz15 = xReader("hz15")

            ' Checks run in a fixed order: inactive user, then expired deadline, then the
            ' antipassback and capacity rules. The first failing check decides the message shown.
            esta_activo = xReader("activo")
            ' The stored state is compared below as "D" for a user already inside and "F" for one
            ' already outside.
            APBDF_10 = xReader("apbdf")
            If esta_activo = 0 Then
                Dim ba, bb As Byte
                Dim sa1, sb1, sc1 As String

                ' Two text lines are built and sent together in a single WriteDisplay call.
                sc1 = StringLen20("     USUARIO     ")
                sa1 = StringLen20("     INACTIVO    ")
                ' The same output call is repeated on every refusal path below.
                ba = KBIOMAXctl10.ActivateDigitalOutput(3, 5) 'relé no activado(F0 no se usa porque es el 7 que es autotest)
                ba = KBIOMAXctl10.WriteDisplay(sc1 + sa1)
                ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term10 & " a las " & Now.TimeOfDay.ToString
                CodeSearch10 = False
                b2enprocesoa10 = True
                ' CONTROLAMOS LA VALIDEZ DE FECHA LIMITE PERMITIDA
            ElseIf fecha_limite10 < Now.Date Then

                Dim ba, bb As Byte
                Dim sa1, sb1, sc1 As String

                sc1 = StringLen20("   FECHA DE BAJA   ")
                sa1 = StringLen20("    SOBREPASADA    ")

                ba = KBIOMAXctl10.ActivateDigitalOutput(3, 5) 'relé no activado(F0 no se usa porque es el 7 que es autotest)
                ba = KBIOMAXctl10.WriteDisplay(sc1 + sa1)
                ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term10 & " a las " & Now.TimeOfDay.ToString
                CodeSearch10 = False
                b2enprocesoa10 = True

                ' fin controlamos validez fecha , fin de opcion denegada
            Else
                Dim ba, bb As Byte

                Dim sa1, sb1, puerta_actual_fichaje As String

                'vamos a buscar la puerta en la que nos encontramos y vemos si podemos acceder reloj aparato que nos da la puerta
                'controlamos si el antipassback esta activado primero, si no hay un usuario al otro lado del sensor digital
                If My.Settings.act_antipassback = "1" Then
                    puerta_actual_fichaje = ""
                    ' Door "0" means there is no door information, so the direction and capacity
                    ' checks are skipped and access is granted.
                    If Not (puerta10 = "0") And Not (puerta10 = 0) Then 'comprobamos que hay algo en la puerta
                        ' Doors 1 to 15 map to the direction text in es1..es15. Any other value
                        ' leaves puerta_actual_fichaje empty, so none of the rules below match and access is
                        ' granted.
                        Select Case puerta10

                            '----------------------> ahora miramos con la puerta para ver a donde le abrimos la puerta,
                            'si no hay un usuario al otro lado del panel digital, nos saltamos estos pasos y vamos directamente al codigo de detras.
                            ' 1___ PRIMERA PUERTA 
                            Case Is = "1"
                                puerta_actual_fichaje = es1.Text 'dejamos en puerta_actual_fichaje el valor de la puerta ESTE, SUR, OESTE... en el que se ha entrado o salido, para poder comprar 
                                'con el siguiente paso si ya estaba entrado y quería entrar, o si no lo estaba y quería salir.
                            Case Is = "2"
                                puerta_actual_fichaje = es2.Text
                            Case Is = "3"
                                puerta_actual_fichaje = es3.Text
                            Case Is = "4"
                                puerta_actual_fichaje = es4.Text
                            Case Is = "5"
                                puerta_actual_fichaje = es5.Text
                            Case Is = "6"
                                puerta_actual_fichaje = es6.Text
                            Case Is = "7"
                                puerta_actual_fichaje = es7.Text
                            Case Is = "8"
                                puerta_actual_fichaje = es8.Text
                            Case Is = "9"
                                puerta_actual_fichaje = es9.Text
                            Case Is = "10"
                                puerta_actual_fichaje = es10.Text
                            Case Is = "11"
                                puerta_actual_fichaje = es11.Text
                            Case Is = "12"
                                puerta_actual_fichaje = es12.Text
                            Case Is = "13"
                                puerta_actual_fichaje = es13.Text
                            Case Is = "14"
                                puerta_actual_fichaje = es14.Text
                            Case Is = "15"
                                puerta_actual_fichaje = es15.Text

                        End Select

                        ' "E" is an entry door. An entry is refused when the stored state says the
                        ' user is already inside.
                        If puerta_actual_fichaje = "E" And APBDF_10 = "D" Then 'si usuario fuera y tengo dentro sin poder mirar mas arriba accedo por la tabla de bbdd de
                            sa1 = StringLen20("USTED YA ESTA DENTRO")
                            sb1 = StringLen20("  DEBE SALIR ANTES  ")
                            bb = KBIOMAXctl10.ActivateDigitalOutput(3, 5) 'relé no activado(F0 no se usa porque es el 7 que es autotest)
                            bb = KBIOMAXctl10.WriteDisplay(sa1 + sb1)
                            ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term10 & " a las " & Now.TimeOfDay.ToString
                            CodeSearch10 = False
                            b2enprocesoa10 = True
                        ElseIf puerta_actual_fichaje = "S" And APBDF_10 = "F" Then
                            sa1 = StringLen20(" USTED YA ESTA FUERA")
                            sb1 = StringLen20("  DEBE ENTRAR ANTES ")
                            bb = KBIOMAXctl10.ActivateDigitalOutput(3, 5) 'relé no activado(F0 no se usa porque es el 7 que es autotest)
                            bb = KBIOMAXctl10.WriteDisplay(sa1 + sb1)
                            ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term10 & " a las " & Now.TimeOfDay.ToString
                            CodeSearch10 = False
                            b2enprocesoa10 = True
                        ElseIf Not (My.Settings.aforo_max = 0) And (Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max) And puerta_actual_fichaje = "E" Then
                            sa1 = StringLen20("  ACCESO DENEGADO   ")
                            sb1 = StringLen20("AFORO MAX. ALCANZADO")
                            bb = KBIOMAXctl10.ActivateDigitalOutput(3, 5) 'relé no activado(F0 no se usa porque es el 7 que es autotest)
                            bb = KBIOMAXctl10.WriteDisplay(sa1 + sb1)
                            ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term10 & " a las " & Now.TimeOfDay.ToString
                            Me.insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term10 & " a las " & Now.TimeOfDay.ToString, "0")
                            CodeSearch10 = False
                            b2enprocesoa10 = True
                        Else
                            CodeSearch10 = True
                            ' "Comprobacion" shows the verification panel and keeps reading. Any
                            ' other type records the clocking and leaves at once.
                            Select Case tipo10

                                Case "Comprobacion"

                                    GroupBox1.Visible = True
                                Case Else
                                    acc_10_ok = True

                                    anotar_fichaje10(xSearch)
                                    Exit Function
                            End Select

                        End If
                    Else
                        CodeSearch10 = True
                        Select Case tipo10

                            Case "Comprobacion"

                                GroupBox1.Visible = True
                            Case Else
                                acc_10_ok = True

                                anotar_fichaje10(xSearch)
                                Exit Function
                        End Select
                    End If
                Else
                    ' This overrides whatever type of login was requested.
                    CodeSearch10 = True
                    tipo10 = "Fichaje"
                    acc_10_ok = True
                    anotar_fichaje10(xSearch)
                    dbCon.Close()
                    Exit Function
                End If
            End If


        Loop
        Finally
        xReader.Close()
        xReader = Nothing


        dbCon.Close()
        End Try
    End Function


End Class
