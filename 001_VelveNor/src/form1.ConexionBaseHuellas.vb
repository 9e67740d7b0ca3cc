' Connects the form to MySQL, reads terminal and schedule data, and loads fingerprint templates
' into the NSDK matcher. Conexion must run first: it builds every shared connection from one
' connection string and probes the primary server with dbCon. On a terminal install, a failed
' probe rebuilds all connections against a second server. The other methods open and close those
' shared connections on each call. Fingerprint loading can first rebuild the matcher from the
' USUARIOS table through pasar_huella_de_mysql_a_db_nitgen, guardar_huella and cmdSaveDB_Click,
' then loads a template file and refreshes with ActInfoDB.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Net.Sockets
Imports System.Text
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Math
Imports System.Drawing.Printing
Imports System.Management
Imports System.Drawing

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True by cmdLoadDB_Click_inicio only while the optional rebuild from MySQL runs, and
    ''' reset to False before the template file is loaded, so other code can tell that phase apart.
    ''' </summary>
    Public iniciando_huella As Boolean
    ''' <summary>
    ''' Each usando_tN is set True when terminal row N has a non-empty ip in
    ''' recuperar_solo_info_terminales; nothing in this file sets them back to False.
    ''' </summary>
    Dim usando_t1 As Boolean
    Dim usando_t2 As Boolean
    Dim usando_t3 As Boolean
    Dim usando_t4 As Boolean
    Dim usando_t5 As Boolean
    Dim usando_t6 As Boolean

    ''' <summary>
    ''' n_vec counts successful Conexion probes, primary or backup. n_vec_m counts failed primary
    ''' probes. Both are mirrored on this form and on tpv.
    ''' </summary>
    Private n_vec As Integer
    Private n_vec_m As Integer
    ''' <summary>
    ''' Filled by Conexion from setting n_bd2, falling back to the same default name used for BD.
    ''' </summary>
    Private BD2 As String
    ''' <summary>
    ''' Model string taken from the disk query in ObtenerSerie, or a fixed placeholder when the
    ''' query throws, then handed to PasaANumerosH.
    ''' </summary>
    Private modelo_disco As String
    ''' <summary>
    ''' regi, regipru and regipru2 are copies of the settings registrado, prueba and f_prueba,
    ''' loaded by comprobar_registro and comprobar_prueba.
    ''' </summary>
    Private regi As String
    Private regipru As String
    Private regipru2 As Date

    ''' <summary>
    ''' When True, a failed primary connection on a non-terminal install does not open the CrearBD
    ''' dialog.
    ''' </summary>
    Public MODO_TPV As Boolean

    ''' <summary>
    ''' Last connection string built by Conexion; after a backup fallback it points at server2
    ''' instead of server.
    ''' </summary>
    Public constr As String

    ''' <summary>
    ''' rut_serv holds the fingerprint folder, reloaded from settings on each load and used directly
    ''' as a file-name prefix, so it must end with a path separator. conn holds "1" after a
    ''' successful primary probe.
    ''' </summary>
    Friend WithEvents rut_serv As System.Windows.Forms.TextBox
    Friend WithEvents conn As System.Windows.Forms.TextBox
    Friend WithEvents server2 As System.Windows.Forms.TextBox
    Friend WithEvents n_veces As System.Windows.Forms.Label
    Friend WithEvents n_veces_mal As System.Windows.Forms.Label
    ''' <summary>
    ''' Enabled as soon as any of terminals 1 to 6 has a non-empty ip.
    ''' </summary>
    Friend WithEvents Timer27 As System.Windows.Forms.Timer
    Friend WithEvents desc1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Reads confiterminales one id at a time for ids 1 to 15, reopening dbCon3 for each. Only ids
    ''' 1 to 6 have a Case, so rows 7 to 15 are read and discarded. If one query throws, a
    ''' notification is logged and the loop stops, so later ids are never read.
    ''' </summary>
    Sub recuperar_solo_info_terminales()
        For ifing = 1 To 15
            If dbCon3 IsNot Nothing Then dbCon3.Close()
            dbCon3.Open()
            Dim cmd_ As New MySqlCommand()
            cmd_.Connection = dbCon3
            cmd_.CommandText = "SELECT * FROM confiterminales where id = ?id;"
            cmd_.Parameters.AddWithValue("?id", CStr(ifing))
            cmd_.CommandType = CommandType.Text
            Dim dr_ As IDataReader
            Try
                dr_ = cmd_.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon3.Close()
                Exit For
            End Try
            ' If several rows share an id, each row overwrites the boxes and the last one read
            ' wins.
            While dr_.Read()
                Select Case ifing
                    Case 1
                        ip1.Text = dr_("ip")
                        ' An empty ip still clears the ip box but leaves the old description. A
                        ' non-empty ip copies the description here and to Ventana_RFID_Activa_3 so
                        ' both windows match.
                        If ip1.Text <> "" Then
                            desc1.Text = dr_("descripcion")
                            Ventana_RFID_Activa_3.desc1.Text = desc1.Text
                            Timer27.Enabled = True
                            usando_t1 = True
                        End If
                    Case 2
                        ip2.Text = dr_("ip")
                        If ip2.Text <> "" Then
                            desc2.Text = dr_("descripcion")
                            Ventana_RFID_Activa_3.desc2.Text = desc2.Text
                            Timer27.Enabled = True
                            usando_t2 = True
                        End If
                    Case 3
                        ip3.Text = dr_("ip")
                        If ip3.Text <> "" Then
                            desc3.Text = dr_("descripcion")
                            Ventana_RFID_Activa_3.desc3.Text = desc3.Text
                            Timer27.Enabled = True
                            usando_t3 = True
                        End If
                    Case 4
                        ip4.Text = dr_("ip")
                        If ip4.Text <> "" Then
                            desc4.Text = dr_("descripcion")
                            Ventana_RFID_Activa_3.desc4.Text = desc4.Text
                            Timer27.Enabled = True
                            usando_t4 = True
                        End If
                    Case 5
                        ip5.Text = dr_("ip")
                        If ip5.Text <> "" Then
                            desc5.Text = dr_("descripcion")
                            Ventana_RFID_Activa_3.desc5.Text = desc5.Text
                            Timer27.Enabled = True
                            usando_t5 = True
                        End If
                    Case 6
                        ip6.Text = dr_("ip")
                        If ip6.Text <> "" Then
                            desc6.Text = dr_("descripcion")
                            Ventana_RFID_Activa_3.desc6.Text = desc6.Text
                            Timer27.Enabled = True
                            usando_t6 = True
                        End If
                End Select
            End While
            ' The reader is closed before the connection, so the next iteration can reopen dbCon3.
            dr_.Close()
            dr_ = Nothing
            dbCon3.Close()
        Next
    End Sub

    ''' <summary>
    ''' Walks Win32_DiskDrive and stops at the first drive with a non-empty Model. If the first
    ''' model is empty and the second is "X", the loop goes on and ends with "X". With no drives,
    ''' modelo_disco keeps its earlier value. A missing property makes ToString throw, which selects
    ''' the placeholder. PasaANumerosH runs after the Try in every case.
    ''' </summary>
    Private Sub ObtenerSerie()
        Try
            Dim search = New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
            For Each info As ManagementObject In search.Get()
                ' The discoduro instance is only a holder for the two values read from each drive.
                Dim o = New discoduro()
                o.Tipo = info("InterfaceType").ToString()
                o.Modelo = info("Model").ToString()
                modelo_disco = o.Modelo
                If o.Modelo <> "" Then
                    Exit For
                End If
            Next

        Catch ex As Exception
            modelo_disco = "disco desconocido disco desconocido"
        End Try
        PasaANumerosH(modelo_disco)
    End Sub

    Private Sub comprobar_registro()
        regi = My.Settings.registrado
    End Sub

    Private Sub comprobar_prueba()
        regipru = My.Settings.prueba
        regipru2 = My.Settings.f_prueba
    End Sub

    ''' <summary>
    ''' Writes the schedule edited in listhorarios back to the horarios row with the given id. For
    ''' each control index n from 0 to 6 it sends two entry/exit time pairs (hentr1/hsal1 and
    ''' hentr2/hsal2) plus a flag. The columns use the nth prefix in the order l, m, x, j, v, s, d.
    ''' </summary>
    Sub updatehorario(ByVal id As Integer)
        With listhorarios
            Dim ll As Integer = 0
            Dim ml As Integer = 0
            Dim xl As Integer = 0
            Dim jl As Integer = 0
            Dim vl As Integer = 0
            Dim sl As Integer = 0
            Dim dl As Integer = 0

            ' Each flag becomes 1 when its labo_n box is checked and 0 otherwise, and is sent as
            ' the string "1" or "0".
            If .labo_0.Checked = True Then ll = 1
            If .labo_1.Checked = True Then ml = 1
            If .labo_2.Checked = True Then xl = 1
            If .labo_3.Checked = True Then jl = 1
            If .labo_4.Checked = True Then vl = 1
            If .labo_5.Checked = True Then sl = 1
            If .labo_6.Checked = True Then dl = 1

            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon.Open()
            Dim cmd2 As New MySqlCommand()
            cmd2.CommandText = "update horarios set lhe1= ?lhe1, alias = ?alias, lhs1 = ?lhs1, lhe2 = ?lhe2, lhs2 = ?lhs2, ll = ?ll,mhe1= ?mhe1, mhs1 = ?mhs1, mhe2 = ?mhe2, mhs2 = ?mhs2, ml = ?ml, xhe1= ?xhe1, xhs1 = ?xhs1, xhe2 = ?xhe2, xhs2 = ?xhs2, xl = ?xl, jhe1= ?jhe1, jhs1 = ?jhs1, jhe2 = ?jhe2, jhs2 = ?jhs2, jl = ?jl, vhe1= ?vhe1, vhs1 = ?vhs1, vhe2 = ?vhe2, vhs2 = ?vhs2, vl = ?vl, she1= ?she1, shs1 = ?shs1, she2 = ?she2, shs2 = ?shs2, sl = ?sl ,dhe1= ?dhe1, dhs1 = ?dhs1, dhe2 = ?dhe2, dhs2 = ?dhs2, dl = ?dl Where ID = ?id"
            ' Times are sent as raw text with no format check here, so the column types on the
            ' server decide what is accepted.
            cmd2.Parameters.AddWithValue("?lhe1", .hentr1_0.Text)
            cmd2.Parameters.AddWithValue("?alias", .ali.Text)
            cmd2.Parameters.AddWithValue("?lhs1", .hsal1_0.Text)
            cmd2.Parameters.AddWithValue("?lhe2", .hentr2_0.Text)
            cmd2.Parameters.AddWithValue("?lhs2", .hsal2_0.Text)
            cmd2.Parameters.AddWithValue("?ll", CStr(ll))
            cmd2.Parameters.AddWithValue("?mhe1", .hentr1_1.Text)
            cmd2.Parameters.AddWithValue("?mhs1", .hsal1_1.Text)
            cmd2.Parameters.AddWithValue("?mhe2", .hentr2_1.Text)
            cmd2.Parameters.AddWithValue("?mhs2", .hsal2_1.Text)
            cmd2.Parameters.AddWithValue("?ml", CStr(ml))
            cmd2.Parameters.AddWithValue("?xhe1", .hentr1_2.Text)
            cmd2.Parameters.AddWithValue("?xhs1", .hsal1_2.Text)
            cmd2.Parameters.AddWithValue("?xhe2", .hentr2_2.Text)
            cmd2.Parameters.AddWithValue("?xhs2", .hsal2_2.Text)
            cmd2.Parameters.AddWithValue("?xl", CStr(xl))
            cmd2.Parameters.AddWithValue("?jhe1", .hentr1_3.Text)
            cmd2.Parameters.AddWithValue("?jhs1", .hsal1_3.Text)
            cmd2.Parameters.AddWithValue("?jhe2", .hentr2_3.Text)
            cmd2.Parameters.AddWithValue("?jhs2", .hsal2_3.Text)
            cmd2.Parameters.AddWithValue("?jl", CStr(jl))
            cmd2.Parameters.AddWithValue("?vhe1", .hentr1_4.Text)
            cmd2.Parameters.AddWithValue("?vhs1", .hsal1_4.Text)
            cmd2.Parameters.AddWithValue("?vhe2", .hentr2_4.Text)
            cmd2.Parameters.AddWithValue("?vhs2", .hsal2_4.Text)
            cmd2.Parameters.AddWithValue("?vl", CStr(vl))
            cmd2.Parameters.AddWithValue("?she1", .hentr1_5.Text)
            cmd2.Parameters.AddWithValue("?shs1", .hsal1_5.Text)
            cmd2.Parameters.AddWithValue("?she2", .hentr2_5.Text)
            cmd2.Parameters.AddWithValue("?shs2", .hsal2_5.Text)
            cmd2.Parameters.AddWithValue("?sl", CStr(sl))
            cmd2.Parameters.AddWithValue("?dhe1", .hentr1_6.Text)
            cmd2.Parameters.AddWithValue("?dhs1", .hsal1_6.Text)
            cmd2.Parameters.AddWithValue("?dhe2", .hentr2_6.Text)
            cmd2.Parameters.AddWithValue("?dhs2", .hsal2_6.Text)
            cmd2.Parameters.AddWithValue("?dl", CStr(dl))
            cmd2.Parameters.AddWithValue("?id", CStr(id))
            cmd2.CommandType = CommandType.Text
            cmd2.Connection = dbCon
            ' Finally closes dbCon even if the update throws, but the exception still reaches the
            ' caller.
            Try
                cmd2.ExecuteNonQuery()
            Finally
                dbCon.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Builds all shared connections from the form's server fields and the configured database
    ''' name, then probes the primary server. On failure, a terminal install retries against the
    ''' backup server fields, and any other install shows CrearBD unless MODO_TPV is set.
    ''' </summary>
    Public Sub Conexion()
        Dim reconectando As Boolean = True
        Dim Ex As MySqlException
        Dim Ex2 As MySqlException
        ' An empty n_bd setting falls back to the default database name.
        If My.Settings.n_bd <> "" Then
            BD = My.Settings.n_bd
        Else
            BD = "BS_PRO2"
        End If
        ' La barra de estado muestra la base de datos; Limpieza_de_datos y copia_servidor la leen de ahi.
        nbd.Text = BD
        USU = "root"
        USU = "root"
        ' Host, port, user and password come from form text boxes; only the database name comes
        ' from settings.
        constr = "server=" & server.Text & ";port=" & port_bd.Text & ";" & "uid=" & usu_bd.Text & ";" & "password=" & password.Text & ";database=" & BD
        If My.Settings.n_bd2 <> "" Then
            BD2 = My.Settings.n_bd2
        Else
            BD2 = "BS_PRO2"
        End If

        ' Set up connection string

        dbCon = New MySql.Data.MySqlClient.MySqlConnection(constr)
        ' Every connection is only constructed here. The probe below opens dbCon alone; the others
        ' are opened later by whichever method uses them.
        dbCon_rf3 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon_rf33 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon_rf32 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon2 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon3 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon4 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon5 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon_monitorizacion = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon_monitorizacion2 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon_monitorizacion3 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon_monitorizacion4 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon7 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon8 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon_Tag = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon_Tag2 = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon_not = New MySql.Data.MySqlClient.MySqlConnection(constr)
        dbCon_EV = New MySql.Data.MySqlClient.MySqlConnection(constr)

        ' The probe opens and closes dbCon at once. Success enables Timer7, and also Timer8 unless
        ' setting no_hue_alta is "1".
        Try
            ' Open the database
            dbCon.Open()
            dbCon.Close()
            Timer7.Enabled = True
            ' Servidor principal conectado: lo leen la importacion (copia_servidor) y su menu.
            conn.Text = "1"
            If My.Settings.no_hue_alta <> "1" Then
                Timer8.Enabled = True
            Else

            End If
            ' The counter grows on every successful call, so repeated reconnects show a running
            ' total.
            n_vec = n_vec + 1
            tpv.n_veces.Text = n_vec
            n_veces.Text = n_vec
            ' Terminal installs also show the database, server and a green "Servidor Principal" on
            ' principalTermiplus and mark its conn as "1".
            If My.Settings.es_Term = "1" Then
                principalTermiplus.bd.Text = BD
                principalTermiplus.serv.Text = SERV
                principalTermiplus.serv_num.Text = "Servidor Principal"
                principalTermiplus.serv_num.ForeColor = Color.Green
                If principalTermiplus.conn.Text <> "1" Then
                    principalTermiplus.conn.Text = "1"
                End If
            End If
        Catch Ex
            ' Failure count for the primary probe, shown on both forms.
            n_vec_m = n_vec_m + 1
            tpv.n_veces_mal.Text = n_vec_m
            n_veces_mal.Text = n_vec_m

            ' Only terminal installs try the backup server; any other install goes to the Else
            ' branch.
            If My.Settings.es_Term = "1" Then
                principalTermiplus.bd.Text = BD
                principalTermiplus.serv.Text = SERV
                ' conn is set to "2" before the backup probe, so it stays "2" even if the backup
                ' also fails.
                If principalTermiplus.conn.Text <> "2" Then
                    principalTermiplus.conn.Text = "2"
                End If
                ' The backup string swaps in server2, port_bd2 and usu_bd2; the database name is
                ' still BD.
                constr = "server=" & server2.Text & ";port=" & port_bd2.Text & ";" & "uid=" & usu_bd2.Text & ";" & "password=" & password.Text & ";database=" & BD
                ' Every connection is rebuilt against the backup.
                dbCon_rf3 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon_rf33 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon_rf32 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon5 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon_monitorizacion = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon_monitorizacion2 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon_monitorizacion3 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon_monitorizacion4 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon8 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon_Tag = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon_Tag2 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon2 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon3 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon4 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon7 = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon_not = New MySql.Data.MySqlClient.MySqlConnection(constr)
                dbCon_EV = New MySql.Data.MySqlClient.MySqlConnection(constr)
                Try
                    ' Open the database
                    dbCon.Open()
                    dbCon.Close()
                    Timer7.Enabled = True
                    If My.Settings.no_hue_alta <> "1" Then
                        Timer8.Enabled = True
                    Else

                    End If
                    ' A backup success also increments n_vec, while n_vec_m has already counted
                    ' the primary failure, so one call can raise both counters.
                    n_vec = n_vec + 1

                    tpv.n_veces.Text = n_vec
                    n_veces.Text = n_vec
                    If My.Settings.es_Term = "1" Then
                        principalTermiplus.bd.Text = BD
                        principalTermiplus.serv.Text = SERV
                        principalTermiplus.serv_num.Text = "Conectado"
                        principalTermiplus.serv_num.ForeColor = Color.Green
                    End If
                Catch Ex2
                    ' CrearBD opens as a modal dialog only when both servers fail.
                    CrearBD.ShowDialog()
                End Try
            Else

                If MODO_TPV = False Then CrearBD.ShowDialog()
            End If
            reconectando = False
        End Try
    End Sub

    ''' <summary>
    ''' Selects every user whose UserFir is not '0', decodes each value as ASCII text and adds it to
    ''' the matcher under the user's ID. cmdSaveDB_Click runs after each add, so the save happens
    ''' once per user. A row that fails is logged and the loop continues. A failure of the query
    ''' itself skips all rows.
    ''' </summary>
    Sub pasar_huella_de_mysql_a_db_nitgen()

        If dbCon2 IsNot Nothing Then dbCon2.Close()
        dbCon2.Open()

        Dim ascii1 As New ASCIIEncoding()

        Try
            ' Reading a record from the mySQL database
            ' Set up the command object used to talk to the DB
            Dim cmd4 As New MySqlCommand()
            ' The command object works with the connection object
            cmd4.Connection = dbCon2
            ' Standard SQL Code for pulling data from the db
            cmd4.CommandText = "SELECT `ID`,`UserFir` FROM `USUARIOS` WHERE `UserFir` <> '0';"
            ' Set the type of sql command we will be sending
            cmd4.CommandType = CommandType.Text

            ' We create a data reader (think of an infinite row)
            ' that fetches data from the command object.
            Dim dr As IDataReader
            ' Execute the query and sending the returned data
            ' to the dr object.
            dr = cmd4.ExecuteReader()
            ' Loop through all records in the result set
            Dim iduser As String
            Dim huella As String
            While dr.Read()
                Try
                    iduser = dr("id")
                    ' The column value is passed to ASCIIEncoding.GetString; a value that cannot
                    ' be decoded that way throws and that row is logged.
                    huella = ascii1.GetString(dr("userfir"))

                    ' Comparing a String with Nothing in VB is the same as comparing with "", so
                    ' only empty and "0" templates are skipped.
                    If huella <> Nothing And huella <> "0" And huella <> "" Then
                        guardar_huella(iduser, huella)
                        cmdSaveDB_Click()
                        huella = ""
                    End If
                Catch ex As Exception
                    insertar_notificacion("Error en pasar_huella_de_mysql_a_db_nitgen: " & ex.ToString, "0")
                End Try

            End While

            dr.Close()
            dr = Nothing
        Catch ex As Exception
            insertar_notificacion("Error en pasar_huella_de_mysql_a_db_nitgen: " & ex.ToString, "0")
        End Try
        ' Query errors add a notification in the Catch above, and the connection is closed either
        ' way.
        dbCon2.Close()
    End Sub

    ''' <summary>
    ''' CInt runs before the empty check, so a non-numeric ID throws even when the template is
    ''' empty. The caller catches and logs that. The result of NSDK_AddFIR is not acted on.
    ''' </summary>
    Public Sub guardar_huella(laiuserID As String, sUserFir As String)
        Dim iSerial As Integer
        iSerial = CInt(laiuserID)
        If sUserFir = "" Then Exit Sub
        If NSDK.NSDK_AddFIR(sUserFir, iSerial) = 0 Then
        End If

    End Sub

    ''' <summary>
    ''' Startup load. When reconstruir_huellas is "1", templates are first rebuilt from MySQL, and
    ''' the file is then always loaded from the fixed default folder, whatever rut_serv holds.
    ''' Otherwise the file name is appended to rut_serv, for example a setting of "D:\datos\" gives
    ''' "D:\datos\bshubc.fdb".
    ''' </summary>
    Sub cmdLoadDB_Click_inicio()
        rut_serv.Text = My.Settings.ruta_comp_servidor_principal
        Dim archivoHuella As String = ""
        ' An empty setting is replaced by the default folder in the text box itself, so later
        ' readers of rut_serv see the default.
        If rut_serv.Text = "" Then rut_serv.Text = "c:\infoBSPR2\"
        iniciando_huella = True
        If My.Settings.reconstruir_huellas = "1" Then
            pasar_huella_de_mysql_a_db_nitgen()
            archivoHuella = "c:\infoBSPR2\bshubc.fdb"
        Else
            archivoHuella = rut_serv.Text & "bshubc.fdb"
        End If
        iniciando_huella = False
        If archivoHuella <> "" Then

            Try
                ' NSDK_LoadDB returning 0 is treated as success. Any other code logs an error
                ' naming the folder, not the full file path.
                If NSDK.NSDK_LoadDB(archivoHuella) = 0 Then
                    dat.ListBox1.Items.Add("Base de datos Huellas Cargada Correctamente ! " & Now.ToString)
                    insertar_notificacion("Base de datos Huellas Cargada Correctamente ! " & Now.ToString & " " & archivoHuella, "0")
                Else
                    insertar_notificacion("Base de Datos de Huellas Error. Ruta: " & rut_serv.Text, "0")
                End If
            Catch ex As Exception
                insertar_notificacion(" NSDK_loadDB: " & ex.ToString & " Archivo: " & archivoHuella, "0")
            End Try
        Else
            dat.ListBox1.Items.Add("No se cargo la Base de Datos de Huellas !" & Now.ToString)
            insertar_notificacion("No se cargo la Base de Datos de Huellas !" & Now.ToString & " " & archivoHuella, "0")
        End If

        ' ActInfoDB runs even when the load failed, and its exceptions are logged instead of
        ' shown.
        Try

            ActInfoDB()
        Catch ex As Exception
            insertar_notificacion(" ActInfoDB: " & ex.ToString, "0")
        End Try
    End Sub

    ''' <summary>
    ''' Manual reload with no rebuild step. An empty setting picks the default folder for the file
    ''' but leaves rut_serv empty, unlike the startup version.
    ''' </summary>
    Sub cmdLoadDB_Click()
        rut_serv.Text = My.Settings.ruta_comp_servidor_principal
        Dim archivoHuella As String = ""
        If rut_serv.Text = "" Then
            archivoHuella = "c:\infoBSPR2\bshubc.fdb"
        Else
            archivoHuella = rut_serv.Text & "bshubc.fdb"
        End If
        Try
            If archivoHuella <> "" Then
                If NSDK.NSDK_LoadDB(archivoHuella) = 0 Then
                    dat.ListBox1.Items.Add("Base de datos Huellas Cargada Correctamente ! " & Now.ToString)
                    insertar_notificacion("Base de datos Huellas Cargada Correctamente ! " & Now.ToString & " " & archivoHuella, "0")
                Else
                    insertar_notificacion("Base de Datos de Huellas Error. Ruta: " & rut_serv.Text, "0")
                End If
            Else
                dat.ListBox1.Items.Add("No se cargo la Base de Datos de Huellas !" & Now.ToString)
                insertar_notificacion("No se cargo la Base de Datos de Huellas !" & Now.ToString & " " & archivoHuella, "0")
            End If
            ' ActInfoDB is inside the Try, so an exception from NSDK_LoadDB skips it. Errors here
            ' go to a message box instead of a notification.
            ActInfoDB()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
