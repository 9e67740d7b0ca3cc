' Loads the program's starting state when the main window loads. It creates its working folders,
' copies saved settings into this form and the other forms, checks registration or the trial
' period, and starts the fingerprint drivers and the database. It then reads numbered
' configuration values into hidden text boxes and the editing forms. Each value comes from
' recuperar_configuracion and is read from the shared tvalor right after the call, so the numbers
' used here must match the ones the editing forms save under. recuperar_configuracion_terminales
' does for terminals and doors 2 to 15 what the Load handler does for terminal 1, and adaptaciones
' sets which menus are visible. insertar_Configuracion and Escribir_mensaje_Display each write a
' single value to a file under c:\infobspr2.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Public Sub iniciar_todo_termi() Handles Me.Load
        ' Each MkDir has its own Try with an empty Catch, so a folder that already exists, which
        ' makes MkDir throw, does not stop the start.
        Try
            MkDir("c:\infoBSPR2")
        Catch ex As Exception

        End Try
        Try
            MkDir("c:\infoBS")
        Catch ex As Exception

        End Try
        Try
            ' If the terminal library cannot be created, the user is told and a notification is
            ' stored, but startup continues anyway.
            KBIOMAXctl1 = New KNet.BioNet
        Catch ex As Exception
            MsgBox(" Excepcion Controlada por Velnenix - Error inciando dlls de Biomax2 " & vbNewLine & ex.ToString)
            insertar_notificacion(" Errro inciando dlls del biomax 2 " & ex.ToString, "0")
        End Try
        ' NSDK_Fin runs here, long before NSDK_Ini further down, so the fingerprint driver is
        ' closed before the registration checks and opened again after them.
        NSDK_Fin()
        ' PASS and SERV keep copies of the saved password and server alongside their text boxes.
        password.Text = My.Settings.password
        PASS = password.Text
        Try
            MkDir("c:\S_S_D")
        Catch ex As Exception

        End Try
        Try
            ' FileMode.Create empties an existing file, so rut_bs_PRO_2.dp holds only the current
            ' executable path after each start; any failure here is ignored.
            Dim rut As String = "c:\S_S_D\rut_bs_PRO_2.dp"
            Dim fs As New System.IO.FileStream(rut, FileMode.Create, FileAccess.Write)
            Dim s As New StreamWriter(fs)
            s.Write(Application.ExecutablePath.ToString)
            s.Close()
        Catch ex As Exception

        End Try
        Configuracion.TextBox2.Text = My.Settings.tiempo_display_t1
        Configuracion.TextBox3.Text = My.Settings.tiempo_timeout
        Configuracion.TextBox4.Text = My.Settings.aforo_max
        ult_Acceso.af_max.Text = My.Settings.aforo_max
        server.Text = My.Settings.servidor
        SERV = server.Text
        port_bd.Text = My.Settings.port_servidor_principal
        usu_bd.Text = My.Settings.usuario_principal
        opciones.max_sanciones.Text = My.Settings.maximas_sanciones
        opciones.ruta_anexo.Text = My.Settings.ruta_anexo
        ' Flag settings are stored as the text "1", and any other value, empty included, leaves
        ' the box unchecked; Usar_calendario is the exception and is compared as a Boolean.
        If My.Settings.con_hex_alta = "1" Then
            Configuracion.Check1.Checked = True
        Else
            Configuracion.Check1.Checked = False
        End If

        If My.Settings.mostrar_ult_reg = "1" Then
            ' Timer28 is only switched on here, never off, when the last-record display is
            ' enabled.
            Timer28.Enabled = True
            Configuracion.CheckBox10.Checked = True
        Else
            Configuracion.CheckBox10.Checked = False
        End If
        If My.Settings.act_antipassback = "1" Then
            Configuracion.CheckBox1.Checked = True
        Else
            Configuracion.CheckBox1.Checked = False
        End If
        If My.Settings.con_hex_list = "1" Then
            Configuracion.CheckBox7.Checked = True
        Else
            Configuracion.CheckBox7.Checked = False
        End If
        If My.Settings.controlar_Terminales = "1" Then
            Configuracion.CheckBox5.Checked = True
        Else
            Configuracion.CheckBox5.Checked = False
        End If
        If My.Settings.usa_puertas = "1" Then
            Configuracion.CheckBox8.Checked = True
        Else
            Configuracion.CheckBox8.Checked = False
        End If
        If My.Settings.Usar_calendario = True Then
            Configuracion.CheckBox2.Checked = True
        Else
            Configuracion.CheckBox2.Checked = False
        End If
        If My.Settings.no_hue_alta = "1" Then
            Configuracion.CheckBox6.Checked = True
        Else
            Configuracion.CheckBox6.Checked = False
        End If
        ObtenerSerie()

        ' versionDCP is compared later with the server's version in revisar_Actualizacion, where
        ' Val reads "2.15J" as 2.15.
        versionDCP = "2.15J"
        Identificacion.version.Text = versionDCP
        versionbd = "1.43"
        ver.Text = versionDCP
        Configuracion.version.Text = ver.Text
        inicio.version.Text = ver.Text
        acercade.version.Text = ver.Text
        comprobar_registro()
        comprobar_prueba()
        ' A registered copy (regi "1") goes straight to the machine and serial checks; a trial
        ' copy (regipru "1") is timed from regipru2. Both flags are set by the two calls just
        ' above.
        If regi = "1" Then

        ElseIf regipru = "1" Then

            ' Worked example: a trial started 10 days ago gives ndias = 10, shows the count, opens
            ' the splash and jumps to ir, skipping the machine and serial checks. At 31 days, or
            ' with a negative count when the clock is earlier than the start date, the trial ends,
            ' registro.Button3 is disabled and the code falls through to the checks below.
            Dim ndias As Integer = DateDiff(DateInterval.Day, regipru2, Now)
            If ndias > 30 Or ndias < 0 Then
                registro.Button3.Enabled = False
                MsgBox("Fin de periodo de prueba.")
                insertar_notificacion("Fin de periodo de prueba", "0")
            Else
                MsgBox("Lleva " & ndias & " de prueba de los 30 totales.")
                insertar_notificacion("Aviso - lleva " & ndias & " de prueba de los 30  totales.", "0")
                inicio.Timer1.Enabled = True
                inicio.ShowDialog()
                GoTo ir
            End If


        End If
        aREG = My.Settings.empresa
        registro.registradoa.Text = aREG
        inicio.REGISTRADOA.Text = registro.registradoa.Text
        registro.email.Text = My.Settings.email
        MREG = My.Settings.maquina
        VolumeSerialNumber()
        registro.anmaquina.Text = MREG
        inicio.nmaquina.Text = MREG
        ' The machine saved at registration is compared with registro.nmaquina after
        ' VolumeSerialNumber has run; a mismatch opens the registration dialog modally and then
        ' hides this form.
        If registro.anmaquina.Text <> registro.nmaquina.Text Then
            registro.ShowDialog()
            Me.Hide()
        End If
        SREG = My.Settings.n_serie
        registro.nserie.Text = SREG
        inicio.nserie.Text = SREG
        ' The saved serial must also equal registro.Label9, so both checks can open the dialog one
        ' after the other.
        If SREG <> registro.Label9.Text Then
            registro.ShowDialog()
            Me.Hide()
        End If
        ' An unregistered copy always ends on the registration dialog; a registered one shows the
        ' splash with its timer on and disables the menu entry for registering.
        If regi <> "1" Then

            registro.ShowDialog()
        Else
            inicio.Timer1.Enabled = True
            inicio.ShowDialog()
            RegistrarDCPRetailToolStripMenuItem.Enabled = False
        End If

' The trial path rejoins here, and from this point every start does the same loading.
ir:

        tipo = "Fichaje"

        iad.Visible = True
        If My.Settings.mod_Es = "1" Then
            confiterminal.CheckBox4.Checked = True
        Else
            confiterminal.CheckBox4.Checked = False
        End If
        ' Saving here keeps the settings as they were read, before the driver and database stages
        ' that can stall.
        My.Settings.Save()
        PictureBox6.Visible = True
        iad.Text = "I.A.D.: Cargando Drivers Nitgen ..."
        ' iad is updated before each stage, so the user can see which stage is running.
        NSDK_Ini()
        iad.Text = "I.A.D.: Cargando Base datos huellas ..."
        acercade.nserie.Text = inicio.nserie.Text
        iad.Text = "I.A.D.: Conexion con Base de datos MySql ..."
        ' The database connection is opened before the first numbered configuration read below.
        Conexion()

        cmdLoadDB_Click()
        iad.Text = "I.A.D.: Cargando Configuracion ..."
        ' Number 26 decides kbio2: "1" sets it and checks the confiterminal box, and anything else
        ' clears both.
        recuperar_configuracion(26)
        If tvalor = "1" Then
            kbio2.Text = "1"
            confiterminal.CheckBox1.Checked = True

        Else
            kbio2.Text = "0"
            confiterminal.CheckBox1.Checked = False


        End If


        If My.Settings.controlar_Terminales = "1" Then

            recuperar_confiterminales()
            reconexionterminales()
            estadoterminales.Visible = True

        Else
            estadoterminales.Visible = False
        End If
        ' File modes: the tag and card files are read back by Timer30 / Timer31.
        If My.Settings.Modo_Archivo_RFID = "1" Then Timer30.Enabled = True
        If My.Settings.Modo_Archivo_RFID_normal = "1" Then Timer31.Enabled = True
        iad.Text = "I.A.D.: Cargando Configuracion distribuidor ..."
        recuperar_configuracion(2)
        ' Empty or "0" from the database counts as unset, so a built-in distributor name and site
        ' are used instead.
        If tvalor <> "" And tvalor <> "0" Then
            distri.Text = tvalor
        Else
            distri.Text = "VelneNix Biometria"
        End If
        recuperar_configuracion(3)

        If tvalor <> "" And tvalor <> "0" Then
            distrib = tvalor
        Else
            distrib = "velnenix.com"
        End If
        ' Terminal 1's settings are read here one by one; terminals and doors 2 to 15 come later
        ' in recuperar_configuracion_terminales, after revision_bd.
        If My.Settings.controlar_Terminales = "1" Then
            iad.Text = "I.A.D.: Cargando Configuracion IP terminales ..."
            recuperar_configuracion(27)
            tt1.Text = tvalor
            ' Int turns the stored text into the combo index, so "2" selects the third type. This
            ' line has no Try, unlike the hex and options reads below, where a failed conversion
            ' is caught and leaves the box as it was.
            tipo_term.ComboBox1.SelectedIndex = Int(tt1.Text)
            iad.Text = "I.A.D.: Cargando Configuracion Hex ..."
            Try
                recuperar_configuracion(31)
                conv_hex_1.Text = tvalor
                tipo_term.CheckBox1.Checked = Int(conv_hex_1.Text)
            Catch ex As Exception

            End Try
            iad.Text = "I.A.D.: Cargando Configuracion Valor ES puertas ..."
            recuperar_configuracion(101)
            ' An empty or "0" direction becomes "ES", as in the loop for the other doors, and is
            ' shown both here and as the group caption in parametros.
            If tvalor = "0" Or tvalor = "" Then
                tvalor = "ES"
            End If
            es1.Text = tvalor
            parametros.Group1Label.Text = tvalor
            Try
                recuperar_configuracion(116)
                otp1.Text = tvalor
                parametros.CheckBox1.Checked = Int(otp1.Text)
            Catch ex As Exception

            End Try
        Else

        End If

        revision_bd()
        If My.Settings.controlar_Terminales = "1" Then
            ' Numbers 6, 12 and 16 match the loop's bases plus 1 (5, 11, 15), but terminal 1's
            ' seconds are kept at 5, apart from the 22 to 25 range used by terminals 2 to 4.
            recuperar_configuracion(5)
            segaper.Text = tvalor
            recuperar_configuracion(6)
            estinip1.Text = tvalor
            recuperar_configuracion(12)
            ipp1.Text = tvalor
            recuperar_configuracion(16)
            rp1.Text = tvalor
            recuperar_configuracion_terminales()
        Else

        End If


        ' Number 10 is the admin code. If it is empty or "0", codadminusu asks for one, and the
        ' user code, door state and access check below are skipped for this start.
        recuperar_configuracion(10)
        codadmin.Text = tvalor

        If codadmin.Text = "" Or codadmin.Text = "0" Then
            codadminusu.ShowDialog()
        Else
            If My.Settings.controlar_Terminales = "1" Then
                recuperar_configuracion(11)
                codusu.Text = tvalor
                If My.Settings.usa_puertas = "1" Then
                    estado_puertas()
                    ToolStripStatusLabel1.Text = "Cargado estado puertas"
                    ' The doors menu (door panel, last records) comes with the doors.
                    PuertasYAccesosToolStripMenuItem.Visible = True
                    PuertasYAccesosToolStripMenuItem.Enabled = True
                    If My.Settings.es_kiosko = False And My.Settings.es_Term = False Then

                    End If
                End If
                '/////******* seccion de ulitmo acceso   ********************\\\\
                comprobacion_inicio_Acceso()
                ' With terminals controlled and an admin code set, the window is hidden after the
                ' access check.
                Me.Hide()

            Else
                VerEstadoDePuertasToolStripMenuItem.Enabled = False
            End If
        End If
        Try

        Catch ex As Exception

        End Try
        ' adaptaciones can open modal dialogs, so the start waits here until they are closed.
        adaptaciones()
        num_menu_term_1 = "0"
        iad.Text = "I.A.D.: Reenvio pendiente ..."
        Try
            ' An email that failed earlier (enviado_Email False) is sent again from
            ' email_pendiente; errors are ignored so the start goes on.
            If My.Settings.enviado_Email = False Then

                registro.enviar_Email("reenvio con conexion", My.Settings.email_pendiente)
            End If
        Catch ex As Exception

        End Try


        Conexion_externa()
        iad.Text = "I.A.D.: Revisando estado Datos Servidor Principal ..."

        iad.Text = "I.A.D.: Conectando con servidor principal I.A.D. ( Inteligencia Artificial de Velnenix )..."
        ' OrElse matters here: an empty id_iae ends the test before Int runs on it. Worked
        ' example: "" or "3011" clears the id and calls existo_en_IAD, while "3012" or more keeps
        ' it and goes on to the licence lookup and the server calls.
        If My.Settings.id_iae = "" OrElse Int(My.Settings.id_iae) < 3012 Then
            My.Settings.id_iae = ""
            existo_en_IAD()

        Else
            sacar_id_usuario_licencia()
            la_ID_IAD.Text = My.Settings.id_iae
            iad.Text = "I.A.D.: Conectado con servidor principal I.A.D. ( Inteligencia Artificial de Velnenix ), esperando instrucciones ..."
            IAD_informa_ultima_conexion()
            IAD_recibe_intrucciones()

        End If


        Configuracion.TextBox1.Text = My.Settings.minutos_monitorizacion
        Configuracion.TextBox5.Text = My.Settings.minutos_alarma1
        Configuracion.TextBox6.Text = My.Settings.minutos_alarma2
        ' Output monitoring shows the checking panel and starts Timer26 only when it is enabled.
        ' The alarm options below only ever set their boxes and never clear them.
        If My.Settings.monitorizar_salidas = "1" Then
            Configuracion.CheckBox3.Checked = True
            Panel_revisando.Visible = True
            Timer26.Enabled = True
        End If
        If My.Settings.monitorizar_salidas_alarma1_op_email = "1" Then
            Configuracion.CheckBox11.Checked = True
        End If
        If My.Settings.monitorizar_Salidas_alarma1_op_fichar_sal = "1" Then
            Configuracion.CheckBox12.Checked = True
        End If
        If My.Settings.monitorizar_ENTRADA_alarma1_op_fichar_sal = "1" Then
            Configuracion.CheckBox43.Checked = True
        End If
        If My.Settings.monitorizar_Salidas_alarma1_op_insertar_evento = "1" Then
            Configuracion.CheckBox13.Checked = True
        End If
        If My.Settings.monitorizar_ENTRADA_alarma1_op_insertar_evento = "1" Then
            Configuracion.CheckBox42.Checked = True
        End If

        If My.Settings.monitorizar_Salidas_alarma2_op_Email = "1" Then
            Configuracion.CheckBox16.Checked = True
        End If
        If My.Settings.monitorizar_salidas_Alarma2_op_fichar_Sal = "1" Then
            Configuracion.CheckBox15.Checked = True
        End If
        If My.Settings.monitorizar_salidas_alarma2_op_insertar_Evento = "1" Then
            Configuracion.CheckBox14.Checked = True
        End If
        Configuracion.TextBox7.Text = My.Settings.emailalarma1
        Configuracion.TextBox8.Text = My.Settings.emailalarma2
        Try
            ' The background is tried as JPG, then GIF, then BMP from the same folder; if none
            ' loads, the picture box keeps whatever it had.
            PictureBox4.Load("c:\infoBSPR2\fondo.jpg")
        Catch ex As Exception
            Try
                PictureBox4.Load("c:\infoBSPR2\fondo.gif")
            Catch
                Try
                    PictureBox4.Load("c:\infoBSPR2\fondo.bmp")
                Catch
                End Try
            End Try
        End Try
        If My.Settings.mostrar_ult_reg = "1" Then

        End If


        ToolStripStatusLabel1.Text = "Estado Correcto"

        ' With the sports-centre options on (adap_22, Configuracion) the start ends as without them,
        ' and the staff forms show their boxes for the sports menus.
        If My.Settings.usar_tpv = "1" Then
            listcama.GroupBox8.Visible = True
            altacama.GroupBox8.Visible = True
        End If

        ' The menu is enabled only here, once every loading stage has returned.
        MenuStrip1.Enabled = True

        PictureBox6.Visible = False

        PictureBox7.Visible = True
        ' The busy icon and the iad label are swapped for the finished icon and the iadok label.
        iad.Visible = False
        iadok.Visible = True

        ' The saved language sets the windows' captions, as the Idioma menu does.
        revisar_idioma()
        ' Cargado: desde aqui el menu Idioma guarda el idioma elegido.
        postcarga = True
        Me.Hide()
        ' A terminal PC opens on its own home screen, as a kiosk on the kiosk's (Timer9).
        If My.Settings.es_Term = True Then principalTermiplus.Show()
        ' Lector de huellas USB (Hamster II): si se abre, su bucle de fichajes sigue hasta salir; it
        ' starts once Load has returned and the message loop runs.
        BeginInvoke(New MethodInvoker(AddressOf iniciar_bar))
    End Sub

    ''' <summary>
    ''' Terminals and doors 2 to 15 read back as terminal 1 is above (type, hex, direction, options,
    ''' seconds, state, terminal and relay of the door), and for 1 to 15 the RFID tag settings and
    ''' the reader of each door, at the numbers tipo_term and parametros save them.
    ''' </summary>
    Public Sub recuperar_configuracion_terminales()
        ' The first block skips terminal 1 because the Load handler reads it; the RFID and reader
        ' blocks run for all fifteen.
        For i As Integer = 1 To 15
            If i > 1 Then
                ' Terminals or doors 1 to 4 and 5 to 15 are saved in two ranges.
                recuperar_configuracion(If(i <= 4, 26, 74) + i)
                ' Worked numbers: i = 3 reads type 29, hex 33, direction 103, options 118, seconds
                ' 24, state 8, terminal 14 and relay 18. i = 5 reads 79, 90, 105, 120, 68, 35, 46
                ' and 57, so for terminals 5 to 15 type sits at 79 to 89 and hex at 90 to 100,
                ' just below the directions at 101 to 115.
                control_de(Me, "tt" & i).Text = tvalor
                ' Control names are built from i, and on tipo_term terminals 2 to 4 use ComboBox
                ' and CheckBox while 5 to 15 use tt and ch, so renaming any of these controls
                ' breaks the lookup.
                control_de(tipo_term, If(i <= 4, "ComboBox", "tt") & i).SelectedIndex = Int(tvalor)
                Try
                    recuperar_configuracion(If(i <= 4, 30, 85) + i)
                    control_de(Me, "conv_hex_" & i).Text = tvalor
                    control_de(tipo_term, If(i <= 4, "CheckBox", "ch") & i).Checked = Int(tvalor)
                Catch ex As Exception

                End Try
                recuperar_configuracion(100 + i)
                If tvalor = "0" Or tvalor = "" Then
                    tvalor = "ES"
                End If
                control_de(Me, "es" & i).Text = tvalor
                control_de(parametros, "Group" & i & "Label").Text = tvalor
                Try
                    recuperar_configuracion(115 + i)
                    control_de(Me, "otp" & i).Text = tvalor
                    ' Checked is set from Int of the stored text, so "0" unchecks and any other
                    ' number checks; text that Int cannot convert is caught and the loop carries
                    ' on.
                    control_de(parametros, "CheckBox" & i).Checked = Int(tvalor)
                Catch ex As Exception

                End Try
                recuperar_configuracion(If(i <= 4, 21, 63) + i)
                control_de(Me, "segaper" & i).Text = tvalor
                recuperar_configuracion(If(i <= 4, 5, 30) + i)
                control_de(Me, "estinip" & i).Text = tvalor
                recuperar_configuracion(If(i <= 4, 11, 41) + i)
                control_de(Me, "ipp" & i).Text = tvalor
                recuperar_configuracion(If(i <= 4, 15, 52) + i)
                control_de(Me, "rp" & i).Text = tvalor
            End If
            ' RFID tags (tipo_term): active, zone, inside/outside, relay on, relay and seconds.
            recuperar_configuracion(147 + i)
            ' The six RFID values sit in blocks of fifteen: 148–162, 163–177, 178–192, 193–207,
            ' 208–222 and 223–237, so tag 1 reads 148, 163, 178, 193, 208 and 223. These reads
            ' have no Try, so a conversion error leaves the sub.
            control_de(Me, "rfact_" & i).Text = tvalor
            control_de(tipo_term, "rfact_" & i).Checked = Int(tvalor)
            recuperar_configuracion(162 + i)
            control_de(Me, "z_rfid_" & i).Text = tvalor
            control_de(tipo_term, "z_rfid_" & i).SelectedIndex = Int(tvalor)
            recuperar_configuracion(177 + i)
            control_de(Me, "IE_rfid_" & i).Text = tvalor
            control_de(tipo_term, "IE_rfid_" & i).SelectedIndex = Int(tvalor)
            recuperar_configuracion(192 + i)
            control_de(tipo_term, "r_rfid_" & i).Checked = Int(tvalor)
            recuperar_configuracion(207 + i)
            control_de(tipo_term, "n_r_rfid_" & i).SelectedIndex = Int(tvalor)
            recuperar_configuracion(222 + i)
            control_de(tipo_term, "s_r_rfid_" & i).Text = tvalor
            ' Reader of door i (l1 .. l15, "0" any), looked at by the OnTrack handlers.
            recuperar_configuracion(132 + i)
            ' l1 to l15 are set by name through reflection, so each must stay a non-public
            ' instance field of form1 with exactly that name.
            Me.GetType().GetField("l" & i, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(Me, tvalor)
            control_de(parametros, "Option" & i & "Combo").SelectedIndex = Int(tvalor)
        Next
        ' Number 132, just below the reader block at 133 to 147, turns reader control on only when
        ' it is exactly "1".
        recuperar_configuracion(132)
        control_lectores = (tvalor = "1")
        parametros.CheckBox16.Checked = control_lectores
    End Sub

    ''' <summary>
    ''' The menu entries adap_22 hid ("0") stay hidden; adap_22 and the VAT assistant are shown until
    ''' their own button records them done (adaptado_22, configuration 131).
    ''' </summary>
    Public Sub adaptaciones()
        ' Only "0" hides an entry; an empty or any other value shows it.
        UsuariosToolStripMenuItem1.Visible = My.Settings.v_usuarios <> "0"
        DepartamentosToolStripMenuItem1.Visible = My.Settings.v_depa <> "0"
        FichajesToolStripMenuItem1.Visible = My.Settings.v_lista_fich <> "0"
        IncidenciasToolStripMenuItem1.Visible = My.Settings.v_lista_inci <> "0"
        ListadoDeAccesosToolStripMenuItem.Visible = My.Settings.v_lista_Acc <> "0"
        HorariosToolStripMenuItem1.Visible = My.Settings.v_ho_cal <> "0"
        ToolStripMenuItem9.Visible = My.Settings.v_cod_acc_Temp <> "0"
        FamiliasToolStripMenuItem.Visible = My.Settings.v_fam_art <> "0"
        OfertasStockToolStripMenuItem.Visible = My.Settings.v_of_sto <> "0"
        ReservasToolStripMenuItem.Visible = My.Settings.v_reser <> "0"
        VentasToolStripMenuItem.Visible = My.Settings.v_ventas <> "0"
        LocalesYTPVsToolStripMenuItem.Visible = My.Settings.v_local <> "0"
        ToolStripMenuItem2.Visible = My.Settings.v_confi_tpv <> "0"
        ' adap_22 opens modally until adaptado_22 is "1", and after that number 131 must be "1" to
        ' skip the VAT dialog.
        If My.Settings.adaptado_22 <> "1" Then adap_22.ShowDialog()
        recuperar_configuracion(131)
        If tvalor <> "1" Then Adaptacion_IVA.ShowDialog()
    End Sub

    ''' <summary>
    ''' Compares this build with row 3 of versiones_software over the external connection and shows
    ''' the update panel when the server's version is higher. Every failure leaves quietly without
    ''' changing P_Act.
    ''' </summary>
    Public Sub revisar_Actualizacion()

        ' Closing first means Open always starts from a closed connection, whatever state an
        ' earlier caller left it in.
        If dbCon_ext IsNot Nothing Then
            dbCon_ext.Close()
        End If
        Try
            dbCon_ext.Open()
        Catch
            Exit Sub
        End Try

        Dim ver, mejoras, software As String
        Dim fecha As Date

        ver = ""
        mejoras = ""
        software = ""
        Dim comando As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
        comando.Connection = dbCon_ext
        comando.CommandText = "select * from versiones_software where id = '3';"
        comando.CommandType = CommandType.Text
        Dim r As IDataReader
        Try
            r = comando.ExecuteReader()
        Catch
            dbCon_ext.Close()
            Exit Sub
        End Try
        ' If more than one row matches, the last row's values are the ones kept.
        While r.Read()
            Try

                software = r.Item("software")
                ver = r.Item("version")
                mejoras = r.Item("mejoras")
                ' A value that fails to convert, such as a NULL column into a String, closes the
                ' reader and connection and ends the sub.
                fecha = r.Item("fecha")
            Catch ex As Exception
                r.Close()
                dbCon_ext.Close()
                Exit Sub
            End Try

        End While
        r.Close()
        ' Val reads only the leading number: "2.15J" gives 2.15, so a server "2.16" shows the
        ' panel and "2.15K" does not. With no row, ver stays "", Val gives 0 and the panel is
        ' hidden.
        If Val(versionDCP) < Val(ver) Then
            P_Act.Visible = True
            Actualizacion.soft.Text = software
            Actualizacion.ver.Text = ver
            Actualizacion.mej.Text = mejoras
            Actualizacion.fech.Text = fecha
        Else
            P_Act.Visible = False
        End If

        r = Nothing
        dbCon_ext.Close()
    End Sub

    ''' <summary>
    ''' Writes one value to its own file under c:\infobspr2\configuracion, encrypted with
    ''' encriptador unless encriptar is False.
    ''' </summary>
    Public Sub insertar_Configuracion(archivo As String, valor As String, Optional encriptar As Boolean = True)

        Dim encrip As Boolean = True
        Dim x As New encriptador

        Dim rut2 As String = "c:\infobspr2\configuracion\" & archivo
        ' The file is deleted first because OpenOrCreate does not truncate, so a shorter value
        ' written over a longer one would keep the old tail.
        If File.Exists(rut2) Then
            Try
                File.Delete(rut2)
            Catch ex As Exception
                ' A failed delete is only logged, and the write still goes ahead.
                insertar_notificacion("Error Eliminando archivo configuración: " & ex.ToString, "0")

            End Try

        End If
        Dim cadena As String

        Select Case encriptar
            Case False
                cadena = valor
            Case True
                cadena = x.EncriptarCadena(valor)
        End Select
        Dim fs As New System.IO.FileStream(rut2, FileMode.OpenOrCreate, FileAccess.Write)
        Dim s As New StreamWriter(fs)
        s.Write(cadena)
        s.Close()

    End Sub
    ''' <summary>
    ''' Writes plain text to c:\infobspr2\Mensaje.txt with the same delete-then-write steps as
    ''' insertar_Configuracion, and no encryption.
    ''' </summary>
    Public Sub Escribir_mensaje_Display(valor As String)
        Dim rut2 As String = "c:\infobspr2\Mensaje.txt"
        If File.Exists(rut2) Then
            Try
                File.Delete(rut2)
            Catch ex As Exception
                insertar_notificacion("Error Eliminando archivo configuración: " & ex.ToString, "0")

            End Try

        End If
        Dim cadena As String
        cadena = valor
        Dim fs As New System.IO.FileStream(rut2, FileMode.OpenOrCreate, FileAccess.Write)
        Dim s As New StreamWriter(fs)
        s.Write(cadena)
        s.Close()
    End Sub
End Class
