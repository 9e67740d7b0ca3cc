' Moves image bytes between files, picture boxes and MySQL, and stores print-layout designs in the
' D_TAR table. Each design row holds a name plus visibility, font, font size and X/Y position for
' thirteen printed fields, all taken from My.Settings. Every database method uses the shared dbCon
' connection created by CONEXION_LOCAL, so that method must run first. Each one closes dbCon,
' reopens it, runs one command and closes it again. Outcomes are reported through message boxes
' and insertar_notificacion entries.
Imports NITGEN.SDK.NBioBSP
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Data.Odbc
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Management
Imports System.Net.Mail
Imports System.DirectoryServices
Imports System.Web
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the whole file at Path into a new array sized to the file length. If opening or
    ''' reading throws, the empty Catch lets the function end without a Return, so the caller gets
    ''' Nothing.
    ''' </summary>
    Public Function imagen_Bytes(ByVal Path As String) As Byte()
        Try
            Dim Imagen As String = Path
            Dim Img As New FileStream(Imagen, FileMode.Open, FileAccess.Read)
            ' VB array bounds are inclusive, so the upper bound is Img.Length - 1 to hold exactly
            ' Img.Length bytes.
            Dim bytesImage(0 To Img.Length - 1) As Byte
            Img.Read(bytesImage, 0, Int(Img.Length))
            Img.Close()
            Return bytesImage
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Writes Bin to a file in the local application data folder and shows it in picture by loading
    ''' from that path. Any exception along the way is ignored without notice.
    ''' </summary>
    Public Sub Bytes_imagen_dptv(ByVal Bin As Byte(), ByVal nombre As String, ByVal picture As PictureBox)

        Dim Imagen As System.IO.FileStream
        Dim PathImagen As String

        nombre = "Ejemplo.jpg"

        PathImagen = (System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\" & nombre)

        Try
            ' FileMode.CreateNew throws if the file already exists, so the previous copy is
            ' deleted first. As a result, each call replaces the same staged file.
            If System.IO.File.Exists(PathImagen) Then
                System.IO.File.Delete(PathImagen)
            End If

            Imagen = New System.IO.FileStream(PathImagen, IO.FileMode.CreateNew)

            Imagen.Write(Bin, 0, Bin.Length)
            ' The stream is closed before picture.Load so the written bytes are flushed and the
            ' file is no longer held open for writing.
            Imagen.Close()
            Imagen = Nothing

            picture.Load(PathImagen)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs caller-supplied SQL with Data bound to the ?archivo placeholder, so the statement must
    ''' reference ?archivo for the bytes to be stored. Returns the affected-row count as text, for
    ''' example "1" after updating one row, or the exception message on failure. Callers must
    ''' inspect the string to tell success from error.
    ''' </summary>
    Public Function UpdateBD(ByVal Sql As String, ByVal Data As Byte()) As String

        Dim msg As String ' ...variable para mensaje
        Try
            ' Closing first puts the shared connection in a known closed state, because Open on an
            ' already open connection throws. The other database methods below repeat this pattern
            ' for the same reason.
            If (dbCon IsNot Nothing) Then
                dbCon.Close()
            End If

            dbCon.Open()
            Dim cmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(Sql, dbCon)
            cmd.Parameters.AddWithValue("?archivo", Data)

            msg = cmd.ExecuteNonQuery().ToString()

        Catch ex As Exception

            msg = ex.Message

        Finally

            ' The Finally closes the shared connection whether or not the command succeeded, after
            ' msg has been set.
            dbCon.Close()

        End Try

        Return msg

    End Function


    Public Sub Conexion_dtpv()

    End Sub
    ''' <summary>
    ''' Inserts a new D_TAR row named after dise_tarj.N_N_DISE.Text, storing the layout currently
    ''' held in My.Settings. Values are matched to columns by position, so the settings list must
    ''' keep the same order as the column list: thirteen groups of visibility, font, font size, X
    ''' and Y. Some settings names differ from their columns; for example, telefono_empre feeds
    ''' tele_Empre and fecha_hora feeds fecha.
    ''' </summary>
    Public Sub nuevODISENO()
        If (dbCon IsNot Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd As New MySqlCommand

        ' Only the design name goes in as a parameter. Every settings value is concatenated into
        ' the command text inside single quotes.
        cmd.CommandText = "INSERT INTO D_TAR (NOMBRE,VISI_n_comen,T_FUEN_n_comen,TAMA_FUEN_n_comen,n_comen_X,n_comen_Y, VISI_empre,T_FUEN_empre,TAMA_FUEN_empre,empre_X,empre_Y, VISI_cif_empre,T_FUEN_cif_Empre,TAMA_FUEN_cif_empre,cif_Empre_X,cif_empre_Y, VISI_tele_empre,T_FUEN_tele_Empre,TAMA_FUEN_tele_empre,tele_Empre_X,tele_Empre_Y, VISI_direcc_empre,T_FUEN_direcc_empre,TAMA_FUEN_direcc_empre,direcc_Empre_X,direcc_empre_Y, VISI_nom_cli,T_FUEN_nom_cli,TAMA_FUEN_nom_cli,nom_cli_X,nom_cli_Y, VISI_cif_cli,T_FUEN_cif_cli,TAMA_FUEN_cif_cli,cif_cli_X,cif_cli_Y, VISI_tele_cli,T_FUEN_tele_cli,TAMA_FUEN_tele_cli,tele_cli_X,tele_cli_Y, VISI_direcc_CLI,T_FUEN_direcc_CLI,TAMA_FUEN_direcc_CLI,direcc_CLI_X,direcc_CLI_Y,VISI_fecha,T_FUEN_fecha,TAMA_FUEN_fecha,fecha_X,fecha_Y, VISI_n_fact,T_FUEN_n_fact,TAMA_FUEN_n_fact,n_fact_X,n_fact_Y, VISI_loc,T_FUEN_loc,TAMA_FUEN_loc,loc_X,loc_Y, VISI_sala,T_FUEN_sala,TAMA_FUEN_sala,sala_X,sala_Y) values(?nombre,'" & _
        My.Settings.visi_n_comen & "','" & My.Settings.t_fuen_n_comen & "','" & My.Settings.tama_fuen_n_comen & "','" & My.Settings.n_comen_x & "','" & My.Settings.n_comen_y & "','" & _
         My.Settings.visi_empre & "','" & My.Settings.t_fuen_empre & "','" & My.Settings.tama_fuen_empre & "','" & My.Settings.empre_x & "','" & My.Settings.empre_y & "','" & _
          My.Settings.visi_cif_empre & "','" & My.Settings.t_fuen_cif_empre & "','" & My.Settings.tama_fuen_cif_empre & "','" & My.Settings.cif_empre_x & "','" & My.Settings.cif_empre_y & "','" & _
           My.Settings.visi_telefono_empre & "','" & My.Settings.t_fuen_telefono_empre & "','" & My.Settings.tama_fuen_telefono_empre & "','" & My.Settings.telefono_empre_x & "','" & My.Settings.telefono_empre_y & "','" & _
            My.Settings.visi_direcc_empre & "','" & My.Settings.t_fuen_direcc_empre & "','" & My.Settings.tama_fuen_direcc_empre & "','" & My.Settings.direcc_empre_x & "','" & My.Settings.direcc_empre_y & "','" & _
                      My.Settings.visi_nom_cli & "','" & My.Settings.t_fuen_nom_cli & "','" & My.Settings.tama_fuen_nom_cli & "','" & My.Settings.nombre_cli_x & "','" & My.Settings.Nombre_cli_y & "','" & _
             My.Settings.visi_cif_clie & "','" & My.Settings.t_fuen_cif_clie & "','" & My.Settings.tama_fuen_cif_clie & "','" & My.Settings.cif_clie_x & "','" & My.Settings.cif_clie_y & "','" & _
          My.Settings.visi_telefono_cli & "','" & My.Settings.t_fuen_telefono_cli & "','" & My.Settings.tama_fuen_telefono_cli & "','" & My.Settings.telefono_cli_x & "','" & My.Settings.telefono_cli_y & "','" & _
           My.Settings.visi_direcc_cli & "','" & My.Settings.t_fuen_direcc_cli & "','" & My.Settings.tama_fuen_direcc_cli & "','" & My.Settings.direcc_cli_x & "','" & My.Settings.direcc_cli_y & "','" & _
           My.Settings.visi_fecha_hora & "','" & My.Settings.t_fuen_fecha_hora & "','" & My.Settings.tama_fuen_fecha_hora & "','" & My.Settings.fecha_hora_x & "','" & My.Settings.fecha_hora_y & "','" & _
           My.Settings.visi_n_fact & "','" & My.Settings.t_fuen_n_fact & "','" & My.Settings.tama_fuen_n_fact & "','" & My.Settings.n_fact_x & "','" & My.Settings.n_fact_y & "','" & _
          My.Settings.visi_loc & "','" & My.Settings.t_fuen_loc & "','" & My.Settings.tama_fuen_loc & "','" & My.Settings.loc_x & "','" & My.Settings.loc_y & "','" & _
               My.Settings.visi_sala & "','" & My.Settings.t_fuen_sala & "','" & My.Settings.tama_fuen_sala & "','" & My.Settings.sala_x & "','" & My.Settings.sala_y & "')"
        cmd.Parameters.AddWithValue("?nombre", dise_tarj.N_N_DISE.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon

        ' An exception propagates to the caller before the message and notification below; the
        ' connection is closed either way.
        Try
            cmd.ExecuteNonQuery()
        Finally
            dbCon.Close()
        End Try

        ' Reached only when the insert did not throw.
        MsgBox("Guardado diseño: " & dise_tarj.N_N_DISE.Text)
        insertar_notificacion("Guarda Diseñor - Diseño Guardado. " & dise_tarj.N_N_DISE.Text, "0")
    End Sub
    ''' <summary>
    ''' Rebuilds the dise_tarj.disenos list with a placeholder at index 0, then one entry per D_TAR
    ''' row formatted as id, dash, name. A row with id 3 named Tarjeta appears as "3 - Tarjeta" at
    ''' index 1 or later.
    ''' </summary>
    Public Sub llenardiseños()


        If (dbCon IsNot Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        dise_tarj.disenos.Items.Clear()
        dise_tarj.disenos.Items.Add("Escoja Diseño")
        dise_tarj.disenos.SelectedIndex = 0

        Dim command As MySqlCommand
        command = New MySqlCommand
        With command
            .Connection = dbCon
            .CommandText = "SELECT * FROM D_TAR"
            .CommandType = CommandType.Text
        End With
        Dim reader As IDataReader

        ' If the query fails, the failure is logged, the connection closed and the list left
        ' holding only the selected placeholder.
        Try
            reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Llenar Diseños -  " & Err.Description.ToString, "0")
            dbCon.Close()
            Exit Sub
        End Try

        While reader.Read
            ' CStr throws an InvalidCastException if the nombre column of a row is NULL.
            dise_tarj.disenos.Items.Add(reader("id") & " - " & CStr(reader("nombre")))
        End While

        reader = Nothing

        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Overwrites the layout columns of the D_TAR row whose ID equals the given value, using the
    ''' current My.Settings values and the same field-to-column mapping as nuevODISENO. The NOMBRE
    ''' column is not touched.
    ''' </summary>
    Public Sub guardardiseno(ByVal ID As String)

        If (dbCon IsNot Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd As New MySqlCommand
        cmd.CommandText = "update D_TAR  set VISI_n_comen = '" & My.Settings.visi_n_comen & "', T_FUEN_n_comen= '" & My.Settings.t_fuen_n_comen & "', TAMA_FUEN_n_comen= '" & My.Settings.tama_fuen_n_comen & "', n_comen_X= '" & My.Settings.n_comen_x & "', n_comen_Y= '" & My.Settings.n_comen_y & "', VISI_empre = '" & My.Settings.visi_empre & "', T_FUEN_empre= '" & My.Settings.t_fuen_empre & "', TAMA_FUEN_empre= '" & My.Settings.tama_fuen_empre & "', empre_X= '" & My.Settings.empre_x & "', empre_Y= '" & My.Settings.empre_y & "', VISI_cif_empre= '" & My.Settings.visi_cif_empre & "', T_FUEN_cif_empre= '" & My.Settings.t_fuen_cif_empre & "', TAMA_FUEN_cif_empre= '" & My.Settings.tama_fuen_cif_empre & "', cif_empre_X= '" & My.Settings.cif_empre_x & "', cif_Empre_Y= '" & My.Settings.cif_empre_y & "', VISI_tele_Empre = '" & My.Settings.visi_telefono_empre & "', T_FUEN_tele_Empre= '" & My.Settings.t_fuen_telefono_empre & "', TAMA_FUEN_tele_empre= '" & My.Settings.tama_fuen_telefono_empre & "', tele_Empre_X= '" & My.Settings.telefono_empre_x & "', tele_empre_Y= '" & My.Settings.telefono_empre_y & "', VISI_direcc_empre= '" & My.Settings.visi_direcc_empre & "', T_FUEN_direcc_empre= '" & My.Settings.t_fuen_direcc_empre & "', TAMA_FUEN_direcc_empre= '" & My.Settings.tama_fuen_direcc_empre & "', direcc_empre_X= '" & My.Settings.direcc_empre_x & "', direcc_empre_Y= '" & My.Settings.direcc_empre_y & "', VISI_nom_cli= '" & My.Settings.visi_nom_cli & "', T_FUEN_nom_cli= '" & My.Settings.t_fuen_nom_cli & "', TAMA_FUEN_nom_cli= '" & My.Settings.tama_fuen_nom_cli & "', nom_cli_X= '" & My.Settings.nombre_cli_x & "', nom_cli_Y= '" & My.Settings.Nombre_cli_y & "', VISI_cif_cli= '" & My.Settings.visi_cif_clie & "', T_FUEN_cif_cli= '" & My.Settings.t_fuen_cif_clie & "', TAMA_FUEN_cif_cli= '" & My.Settings.tama_fuen_cif_clie & "', cif_cli_X= '" & My.Settings.cif_clie_x & "', cif_Cli_Y= '" & My.Settings.cif_clie_y & "', VISI_TELE_cli= '" & My.Settings.visi_telefono_cli & "', T_FUEN_TELE_cli= '" & My.Settings.t_fuen_telefono_cli & "', TAMA_FUEN_TELE_cli= '" & My.Settings.tama_fuen_telefono_cli & "', TELE_cli_X= '" & My.Settings.telefono_cli_x & "', TELE_cli_Y= '" & My.Settings.telefono_cli_y & "', VISI_direcc_CLI= '" & My.Settings.visi_direcc_cli & "', T_FUEN_direcc_CLI= '" & My.Settings.t_fuen_direcc_cli & "', TAMA_FUEN_direcc_CLI= '" & My.Settings.tama_fuen_direcc_cli & "', direcc_CLI_X= '" & My.Settings.direcc_cli_x & "', direcc_CLI_Y= '" & My.Settings.direcc_cli_y & "', VISI_fecha= '" & My.Settings.visi_fecha_hora & "', T_FUEN_fecha= '" & My.Settings.t_fuen_fecha_hora & "', TAMA_FUEN_fecha= '" & My.Settings.tama_fuen_fecha_hora & "', fecha_X= '" & My.Settings.fecha_hora_x & "', fecha_Y= '" & My.Settings.fecha_hora_y & "', VISI_n_fact = '" & My.Settings.visi_n_fact & "', T_FUEN_n_fact= '" & My.Settings.t_fuen_n_fact & "', TAMA_FUEN_n_fact= '" & My.Settings.tama_fuen_n_fact & "', n_fact_X= '" & My.Settings.n_fact_x & "', n_fact_Y= '" & My.Settings.n_fact_y & "', VISI_loc= '" & My.Settings.visi_loc & "', T_FUEN_loc= '" & My.Settings.t_fuen_loc & "', TAMA_FUEN_loc= '" & My.Settings.tama_fuen_loc & "', loc_X= '" & My.Settings.loc_x & "', loc_Y= '" & My.Settings.loc_y & "', VISI_sala= '" & My.Settings.visi_sala & "', T_FUEN_sala= '" & My.Settings.t_fuen_sala & "', TAMA_FUEN_sala= '" & My.Settings.tama_fuen_sala & "', sala_X= '" & My.Settings.sala_x & "', sala_Y= '" & My.Settings.sala_y & "' Where ID = ?id"
        cmd.Parameters.AddWithValue("?id", ID)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon

        ' An unmatched ID updates no rows without throwing, so the confirmation below still
        ' appears; only an exception skips it.
        Try
            cmd.ExecuteNonQuery()
        Finally
            dbCon.Close()
        End Try

        MsgBox("Cambios Guardados")
        insertar_notificacion("Guardar Diseño - Diseño Guardado. ", "0")
    End Sub
    ''' <summary>
    ''' Builds one connection string from server2, password2 and nbd with the fixed user root, then
    ''' assigns dbCon, dbCon2 and dbCon3 from that same string. Only dbCon is opened, which checks
    ''' that the server and database are reachable. conn.Text records the result: "2" after a
    ''' successful open, "3" after the failure path.
    ''' </summary>
    Public Sub CONEXION_LOCAL()

        Dim bd As String
        bd = nbd.Text
        Try

            constr = "server=" & server2.Text & ";uid=root;password=" & password2.Text & ";database=" & bd

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr)
            anular_botones_fidelizacion()
            dbCon.Open()

            If conn.Text <> "2" Then
                conn.Text = "2"
            End If

        Catch myerror As Exception
            ' On failure the user sees the message, the error is logged and passed to
            ' gestion_de_error, anular_botones_sin_conexion runs, and CrearBD is shown modally.
            ' conn becomes "3" only after that dialog closes.
            MsgBox("No se creo la base de datos." & vbNewLine & myerror.Message)
            insertar_notificacion("Conexion local - Error no se creo la base de datos. " & myerror.Message, "0")
            gestion_de_error(myerror.Message)
            anular_botones_sin_conexion()
            CrearBD.ShowDialog()
            If conn.Text <> "3" Then
                conn.Text = "3"
            End If
        End Try
    End Sub
End Class
