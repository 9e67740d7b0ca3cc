Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    '###############################################
    'BASE DE DATOS: crear / revisar las tablas
    '###############################################

    ' Ejecuta BS_PRO2.sql (copiado junto al exe) en la base de datos de la cadena: crea las tablas
    ' que falten y las filas fijas (INSERT IGNORE), sin tocar lo que ya hay. Cada sentencia acaba
    ' en una linea terminada en ";". CREATE DATABASE y USE se saltan: la base es la de la cadena.
    ' Devuelve "" si todo fue bien, o el error.
    Public Function crear_tablas_bd(ByVal cadena As String) As String
        Dim con As New MySqlConnection(cadena)
        Try
            con.Open()
            Dim sentencia As String = ""
            For Each linea As String In IO.File.ReadAllLines(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(form1).Assembly.Location), "BS_PRO2.sql"))
                If Not linea.StartsWith("--") Then
                    sentencia = sentencia & linea & vbLf
                    If linea.TrimEnd.EndsWith(";") Then
                        sentencia = sentencia.Trim
                        If Not sentencia.StartsWith("CREATE DATABASE") And Not sentencia.StartsWith("USE ") Then
                            Dim command As New MySqlCommand(sentencia, con)
                            command.ExecuteNonQuery()
                        End If
                        sentencia = ""
                    End If
                End If
            Next
            con.Close()
            Return ""
        Catch ex As Exception
            con.Close()
            insertar_notificacion("Revision BD - Error: " & ex.Message, "0")
            Return ex.Message
        End Try
    End Function

    ' Menu Configuracion > Base de Datos: CrearBD crea la base de datos principal; despues se crean
    ' sus tablas.
    Public Sub crearbd_c()
        CrearBD.tipo.Text = "Principal"
        CrearBD.ShowDialog()
        If CrearBD.CheckBox1.Checked = False Then
            Dim resultado As String = crear_tablas_bd("server=" & CrearBD.serv.Text & ";port=" & CrearBD.port.Text & ";uid=" & CrearBD.usuario.Text & ";password=" & CrearBD.pass.Text & ";database=" & CrearBD.Nbd.Text)
            If resultado <> "" Then MsgBox("No se crearon las tablas de la base de datos." & vbNewLine & resultado)
        End If
    End Sub

    ' Al iniciar: la base de datos principal (la cadena de Conexion) con todas sus tablas.
    Public Sub revision_bd()
        crear_tablas_bd(constr)
    End Sub

    ' Antes de importar del servidor principal: la base de datos local (como CONEXION_LOCAL).
    Public Sub revision_bd_local()
        crear_tablas_bd("server=" & server2.Text & ";uid=root;password=" & password2.Text & ";database=" & nbd.Text)
    End Sub

    '###############################################
    'INICIO
    '###############################################

    ' Ultimo acceso registrado antes de arrancar: lo deja en los campos que timer28 muestra en
    ' GroupBox4 (como hace cada acceso de un terminal).
    Public Sub comprobacion_inicio_Acceso()
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        Try
            dbCon.Open()
            Dim command As New MySqlCommand("SELECT a.usuario, a.fecha, a.hora, a.puerta, a.resultado, u.imagen FROM accesos a LEFT JOIN usuarios u ON u.id = a.codusuario ORDER BY a.id DESC LIMIT 1", dbCon)
            Dim reader As MySqlDataReader = command.ExecuteReader()
            If reader.Read() Then
                usu_mostrar = reader("usuario")
                datos_mostrar = "Puerta Nº " & reader("puerta") & " resultado: " & reader("resultado")
                tipo_mostrar = "Acceso"
                term_mostrar = ""
                If Not IsDBNull(reader("imagen")) Then imagen_mostrar = reader("imagen")
                fecha_mostrar = CDate(reader("fecha")).Add(TimeSpan.Parse(reader("hora")))
            End If
            reader.Close()
        Catch ex As Exception
            insertar_notificacion("Comprobacion inicio acceso - Error " & ex.Message, "0")
        End Try
        dbCon.Close()
    End Sub

    ' Sin conexion con la base de datos solo queda Configuracion (crear la base de datos, datos de
    ' conexion) y la configuracion TPV.
    Public Sub anular_botones_sin_conexion()
        usuariosCamarerosToolStripMenuItem.Enabled = False
        UsuariosToolStripMenuItem1.Enabled = False
        DepartamentosToolStripMenuItem1.Enabled = False
        FichajesToolStripMenuItem1.Enabled = False
        IncidenciasToolStripMenuItem1.Enabled = False
        ListadoDeAccesosToolStripMenuItem.Enabled = False
        HorariosToolStripMenuItem1.Enabled = False
        ToolStripMenuItem9.Enabled = False
        FamiliasToolStripMenuItem.Enabled = False
        OfertasStockToolStripMenuItem.Enabled = False
        ReservasToolStripMenuItem.Enabled = False
        VentasToolStripMenuItem.Enabled = False
        LocalesYTPVsToolStripMenuItem.Enabled = False
    End Sub

    ' Con la base de datos local los saldos de fidelizacion (del servidor principal) no se analizan.
    Public Sub anular_botones_fidelizacion()
        AnalisisSaldosRecargasConsumosToolStripMenuItem.Enabled = False
    End Sub

    '###############################################
    'MENUS
    '###############################################

    Public Sub altausuarios_c()
        Usuarios.realizar_busqueda()
        Usuarios.ShowDialog()
    End Sub

    Public Sub listadodeaccesos_c()
        llenarusuarios()
        llenardepartamentos()
        listacc.ShowDialog()
    End Sub

    ' Ingles: los menus de la ventana principal (idioma_1 rotula en español).
    Public Sub idioma_2()
        ConfiguracionToolStripMenuItem.Text = "Settings"
        ConfiguracionToolStripMenuItem1.Text = "Settings"
        TerminalBiometricoToolStripMenuItem.Text = "Biometric Terminal"
        ParametrosToolStripMenuItem.Text = "Terminal Parameters"
        EnviarMensajeAlTerminalToolStripMenuItem.Text = "Send Message to Terminal"
        FichajesEIncidenciasManualesToolStripMenuItem.Text = "Manual Clock-ins and Incidences"
        DistribuidorToolStripMenuItem.Text = "Distributor"
        NotificacionesInternasToolStripMenuItem.Text = "Internal Notifications"
        IdiomaToolStripMenuItem.Text = "Language"
        BaseDeDatosToolStripMenuItem1.Text = "Database"
        CrearBaseDeDatosToolStripMenuItem1.Text = "Create Database"
        CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem.Text = "Database Backup"
        LimpiezaDeDatosToolStripMenuItem.Text = "Data Cleanup"
        AperturaManualDePuertasToolStripMenuItem.Text = "Manual Door Opening"
        usuariosCamarerosToolStripMenuItem.Text = "Staff ( Login users )"
        UsuariosToolStripMenuItem1.Text = "Users"
        AltaUsuariosToolStripMenuItem.Text = "Users"
        ComprobacionDeHuellasToolStripMenuItem1.Text = "Fingerprint Check"
        ComprobacionDeTarjetasToolStripMenuItem.Text = "Card Check"
        EnviarEmailsToolStripMenuItem.Text = "Send Emails"
        DepartamentosToolStripMenuItem1.Text = "Departments"
        DepartamentoToolStripMenuItem.Text = "Department"
        SeccionesToolStripMenuItem1.Text = "Sections"
        FichajesToolStripMenuItem1.Text = "Clock-in Listings"
        ListadoDeFichajesToolStripMenuItem.Text = "Clock-in List"
        ListadoDeFichajesEmparejadosToolStripMenuItem1.Text = "Paired Clock-in List"
        ListadoDeFichajesTotalesToolStripMenuItem.Text = "Clock-in Totals"
        EmpleadosTrabajandoActualmenteToolStripMenuItem1.Text = "Employees Working Now"
        IncidenciasToolStripMenuItem1.Text = "Incidence Listings"
        TiposDeIncidenciasToolStripMenuItem.Text = "Incidence Types"
        ListadoDeIncidenciasToolStripMenuItem1.Text = "Incidence List"
        ListadoDeIncidenciasTotalesToolStripMenuItem.Text = "Incidence Totals"
        EmpleadosEnIncidenciaActualementeToolStripMenuItem.Text = "Employees in Incidence Now"
        ListadoDeAccesosToolStripMenuItem.Text = "Access Listings"
        HorariosToolStripMenuItem1.Text = "Schedules / Calendars"
        NuevoHorarioToolStripMenuItem1.Text = "New Schedule"
        ListadoDeHorariosToolStripMenuItem1.Text = "Schedule List"
        ToolStripMenuItem9.Text = "Temporary Access Codes"
        FamiliasToolStripMenuItem.Text = "Families / Articles "
        OfertasStockToolStripMenuItem.Text = "Offers / Stock"
        ReservasToolStripMenuItem.Text = "Bookings / Courses"
        VentasToolStripMenuItem.Text = "Sales / Cash Counts"
        LocalesYTPVsToolStripMenuItem.Text = "Sites / POS"
        ToolStripMenuItem2.Text = "POS Settings"
        ToolStripMenuItem1.Text = "Help (?)"
    End Sub

    '###############################################
    'TERMINALES
    '###############################################

    ' Terminal Syris (tipo "1") n = "1".."6": enlace TCP socketCliente .. socketCliente_6 con la ip
    ' y el puerto de confiterminales ("" o "0" deja el de ClaseClienteSocket, como abrir_puerto_udp_lector).
    Public Sub conectar_syris(ByVal ip As String, ByVal puerto As String, ByVal n As String)
        Dim socket As ClaseClienteSocket = socketCliente
        Select Case n
            Case "2" : socket = socketCliente_2
            Case "3" : socket = socketCliente_3
            Case "4" : socket = socketCliente_4
            Case "5" : socket = socketCliente_5
            Case "6" : socket = socketCliente_6
        End Select
        socket.IPDelHost = ip
        If puerto <> "" And puerto <> "0" Then socket.PuertoDelHost = CInt(puerto)
        Try
            socket.Conectar()
        Catch ex As Exception
            insertar_notificacion("Error conectando Dispositivo Syris " & n & " " & ip & ":" & puerto & " " & ex.Message, "0")
        End Try
    End Sub

    ' Despues de ResetID32.exe (reset_biomax): cierra el que quede abierto.
    Public Sub matar_resetbio()
        Try
            For Each ps As Diagnostics.Process In Diagnostics.Process.GetProcessesByName("ResetID32")
                ps.Kill()
            Next
        Catch ex As Exception

        End Try
    End Sub

    ' Reinicio automatico: cada terminal en uso muestra que la aplicacion se reinicia.
    Public Sub notificar_Cierre_A_terminales()
        Dim terminales() As KNet.BioNet = {KBIOMAXctl1, KBIOMAXctl2, KBIOMAXctl3, KBIOMAXctl4, KBIOMAXctl5, KBIOMAXctl6, KBIOMAXctl7, KBIOMAXctl8, KBIOMAXctl9, KBIOMAXctl10, KBIOMAXctl11, KBIOMAXctl12, KBIOMAXctl13, KBIOMAXctl14, KBIOMAXctl15}
        Dim usados() As Boolean = {usando_t1, usando_t2, usando_t3, usando_t4, usando_t5, usando_t6, usando_t7, usando_t8, usando_t9, usando_t10, usando_t11, usando_t12, usando_t13, usando_t14, usando_t15}
        For n As Integer = 0 To 14
            If usados(n) Then
                Try
                    acc_dll = terminales(n).WriteDisplay(StringLen20("T" & (n + 1) & " Reiniciando") & StringLen20("Espere por favor"))
                Catch ex As Exception

                End Try
            End If
        Next
    End Sub

    ' Timer31: un archivo de c:\infoBSPR2\tarjetas ("N_" y la pista leida, de Escribir_Archivo_tag_normal)
    ' pasa por la lectura de tarjeta del terminal N, como si llegara ahora (sin volver a archivarla).
    Public Sub gestion_tarjeta_rfid_normal_Archivo(ByVal archivo As String)
        Dim linea As String = IO.File.ReadAllText(archivo)
        IO.File.Delete(archivo)
        Dim p As Integer = InStr(linea, "_")
        Dim Track As String = Mid(linea, p + 1)
        My.Settings.Modo_Archivo_RFID_normal = "0"
        Try
            Select Case Mid(linea, 1, p - 1)
                Case "1" : KBIOMAXctl1_OnTrack(Track)
                Case "2" : KBIOMAXctl2_OnTrack(Track)
                Case "3" : KBIOMAXctl3_OnTrack(Track)
                Case "4" : KBIOMAXctl4_OnTrack(Track)
                Case "5" : KBIOMAXctl5_OnTrack(Track)
                Case "6" : KBIOMAXctl6_OnTrack(Track)
                Case "7" : KBIOMAXctl7_OnTrack(Track)
                Case "8" : KBIOMAXctl8_OnTrack(Track)
                Case "9" : KBIOMAXctl9_OnTrack(Track)
                Case "10" : KBIOMAXctl10_OnTrack(Track)
                Case "11" : KBIOMAXctl11_OnTrack(Track)
                Case "12" : KBIOMAXctl12_OnTrack(Track)
                Case "13" : KBIOMAXctl13_OnTrack(Track)
                Case "14" : KBIOMAXctl14_OnTrack(Track)
                Case "15" : KBIOMAXctl15_OnTrack(Track)
            End Select
        Finally
            My.Settings.Modo_Archivo_RFID_normal = "1"
        End Try
    End Sub

    '###############################################
    'HUELLAS
    '###############################################

    ' Kiosko: tras UserIdentify_kiosko, como CodeSearch con tipo "Kiosko" (acierto) o "kiosko" (fallo).
    Public Sub CodeSearch_kiosko(ByVal xSearch As String, ByVal nombre As String)
        If xSearch = "----" Then
            Kiosko_identificacion_huella.Panel1.Visible = True
            Kiosko_identificacion_huella.resp.Text = "Error en la identificacion por huella"
            Exit Sub
        End If
        insertar_notificacion("Kiosko - Identificado por huella: " & xSearch & " " & nombre, "0")
        Login_kiosko_Huella(xSearch)
        kiosko_datos_de_usuario.configuracion.Visible = (Kiosko_inicio.es_admin = "1")
        kiosko_datos_de_usuario.tipo.Text = "M"
        kiosko_datos_de_usuario.Button2.Visible = True
        kiosko_datos_de_usuario.Show()
        Kiosko_identificacion_huella.Hide()
    End Sub

    ' IndexSearch.IdentifyData la llama por cada huella que compara: 0 = seguir buscando.
    Public Function myCallback(ByRef CallBackParam As NITGEN.SDK.NBioBSP.NBioAPI.IndexSearch.CALLBACK_PARAM_0, ByVal UserCallBackParam As IntPtr) As UInt32
        Return 0
    End Function

End Class
