' Copies a MySQL database from one server to another by writing batch files that run mysqldump and
' then mysql, and fills grids and combo boxes on other forms from MySQL tables through the shared
' dbCon connection. copia_servidor takes the direction from conn.Text, dumps the database named in
' nbd to a temp.sql file, and loads that file on the other server. It then copies a BShubc.fdb
' file into c:\infoDtpv. Every value placed on a batch command line goes through argumento_bat,
' and each batch is written by creararchivobat, run through Shell and then deleted. The llenar
' methods each close dbCon if it exists, reopen it, run one query and close it again.
Imports System.Data.SqlClient ' Librería de SQL para la conexión a Microsoft SQL
Imports System.IO.Ports
Imports System.Data
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Data.Common
Imports System.Web.Mail

Partial Public Class form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Read only in case "2", as the password for the mysql load into the host named by server;
    ''' case "1" uses password for that same host when dumping from it.
    ''' </summary>
    Friend WithEvents passwordl As System.Windows.Forms.TextBox


    ''' <summary>
    ''' conn.Text chooses the direction. "1" dumps from server with password and loads into server2
    ''' with password2. "2" dumps from server2 with password2 and loads into server with passwordl.
    ''' Any other value does nothing. Both cases return silently, before any file is written, when
    ''' server2 or password2 is empty.
    ''' </summary>
    Public Sub copia_servidor()

        ' Holds the dump command first and is then overwritten with the load command, within each
        ' case.
        Dim comand As String


        Select Case conn.Text


            Case "1"

                If server2.Text = "" Then
                    Exit Sub
                End If
                If password2.Text = "" Then
                    Exit Sub
                End If

                Try

                    Dim ruta As String
                    ' GetValue returns the default 0 when the Location value is missing. "bin\" is
                    ' appended with no separator, so the stored location must already end in one.
                    ruta = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MySQL AB\MYSQL Server 5.0", "Location", 0)

                    ' mysqldump.exe is named without a path, so it is found only because the batch
                    ' runs with the bin folder as the current directory, which is set below. The
                    ' user is fixed to root. Host, password and database name are each quoted and
                    ' escaped by argumento_bat, while the redirection target is a fixed unquoted
                    ' path.
                    comand = "mysqldump.exe --opt --host=" + argumento_bat(server.Text) + " --password=" + argumento_bat(password.Text) + " --user=root " + argumento_bat(nbd.Text) + " > c:\infoDtpv\temp.sql"

                    ruta &= "bin\"

                    creararchivobat(comand, ruta & "copia.bat")

                    ' Changing the process working directory lets both the relative "copia.bat"
                    ' given to Shell and "mysqldump.exe" inside it resolve to the bin folder. The
                    ' change stays in effect for the whole application after this method returns.
                    System.IO.Directory.SetCurrentDirectory(ruta)
                    ' Shell waits until the batch ends, so the dump is complete before the load starts.
                    Shell("copia.bat", AppWinStyle.MinimizedFocus, True, -1)
                    ' Deleting the batch removes the command line, including the escaped password,
                    ' from disk once the dump has run.
                    Kill(ruta & "copia.bat")
                Catch ex As Exception
                    ' A failure anywhere in the dump step (registry read, batch write, Shell or
                    ' Kill) is logged, shown and recorded as a notification, and the method stops
                    ' before the load step is attempted.
                    gestion_de_error(ex.ToString)
                    MsgBox("Ha ocurrido un error al intentar Crear la Copia de Seguridad de la base de datos", MsgBoxStyle.Information, "Error al Crear la Copia de Seguridad")
                    insertar_notificacion("Copia Servidor - Error al intentar crear la base de datos. " + ex.ToString, "0")

                    Exit Sub
                End Try


                Try

                    Dim ruta As String
                    ruta = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MySQL AB\MYSQL Server 5.0", "Location", 0)

                    ' Here mysql.exe is addressed by its full quoted path, so this batch can live
                    ' in the startup folder instead of bin. --force makes mysql continue past SQL
                    ' errors in the dump instead of stopping at the first one.
                    comand = """" + ruta + "bin\""" + "mysql.exe --host=" + argumento_bat(server2.Text) + " --user=root --password=" + argumento_bat(password2.Text) + " --force " + argumento_bat(nbd.Text) + " < c:\infoDtpv\temp.sql"


                    Try
                        ' The batch is run only when creararchivobat reports that it wrote the
                        ' file. Otherwise the user is told and the method stops.
                        Dim r As Boolean = creararchivobat(comand, Application.StartupPath & "restaurar.bat")
                        If r = True Then

                            System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
                            ' Shell waits at most 2000 milliseconds here. If mysql is still
                            ' running at that point, execution moves on to the delete and the file
                            ' copy while the load continues.
                            Shell(Application.StartupPath & "restaurar.bat", AppWinStyle.MinimizedFocus, True, 2000)
                            Kill(Application.StartupPath & "restaurar.bat")

                            Try


                                ' rut_serv must end in a path separator, because the file name is
                                ' appended directly. The empty Catch means a failed copy is silent
                                ' and the method finishes normally.
                                FileCopy(rut_serv.Text & "BShubc.fdb", "c:\infoDtpv\BShubc.fdb")

                            Catch ex As Exception
                            End Try
                        Else

                            MsgBox("Ha ocurrido un error al intentar Crear la Copia de Seguridad de la base de datos", MsgBoxStyle.Information, "Error al Crear la Copia de Seguridad")
                            insertar_notificacion("Copia Servidor - Error al intentar crear la base de datos. ", "0")


                            Exit Sub
                        End If
                    Catch ex As Exception

                        ' Errors from writing, running or deleting restaurar.bat are logged and
                        ' recorded as a notification, without a message box, and the method stops.
                        gestion_de_error(ex.ToString)
                        insertar_notificacion("Copia Servidor - Error al intentar crear la base de datos. " + ex.ToString, "0")

                        Exit Sub

                    End Try

                Catch ex As Exception
                    ' This is reached only by failures outside the inner Try, mainly the registry
                    ' read and building the load command.
                    gestion_de_error(ex.ToString)
                    MsgBox("Ha ocurrido un error al intentar Crear la Copia de Seguridad de la base de datos", MsgBoxStyle.Information, "Error al Crear la Copia de Seguridad")
                    insertar_notificacion("Copia Servidor - Error al intentar crear la base de datos. " + ex.ToString, "0")

                    Exit Sub
                End Try


            ' Mirrors case "1" with the roles of the two servers swapped. Both its dump and its
            ' load use the same temp.sql path, c:\infonDtpv, and its messages speak of restoring
            ' rather than creating a backup.
            Case "2"

                If server2.Text = "" Then
                    Exit Sub
                End If
                If password2.Text = "" Then
                    Exit Sub
                End If

                Try


                    Dim ruta As String
                    ruta = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MySQL AB\MYSQL Server 5.0", "Location", 0)

                    ' The dump source is server2 with password2. As in case "1", mysqldump.exe
                    ' resolves through the working directory set below.
                    comand = "mysqldump.exe --opt --host=" + argumento_bat(server2.Text) + " --password=" + argumento_bat(password2.Text) + " --user=root " + argumento_bat(nbd.Text) + " > c:\infonDtpv\temp.sql"

                    ruta &= "bin\"

                    creararchivobat(comand, ruta & "copia.bat")

                    System.IO.Directory.SetCurrentDirectory(ruta)
                    Shell("copia.bat", AppWinStyle.MinimizedFocus, True, -1)
                    Kill(ruta & "copia.bat")
                Catch ex As Exception
                    gestion_de_error(ex.ToString)
                    MsgBox("Ha ocurrido un error al intentar restaurar la base de datos", MsgBoxStyle.Critical, "Error al Restaurar")
                    insertar_notificacion("Copia Servidor - Error al intentar restaurar la base de datos. " + ex.ToString, "0")

                    Exit Sub
                End Try

                Try
                    Dim ruta As String
                    ruta = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MySQL AB\MYSQL Server 5.0", "Location", 0)

                    ' The load target is server, authenticated with passwordl rather than
                    ' password.
                    comand = """" + ruta + "bin\""" + "mysql.exe --host=" + argumento_bat(server.Text) + " --user=root --password=" + argumento_bat(passwordl.Text) + " --force " + argumento_bat(nbd.Text) + " < c:\infonDtpv\temp.sql"

                    Try
                        ' The batch is run only if it was written. A False result falls to the
                        ' Else branch.
                        Dim r As Boolean = creararchivobat(comand, Application.StartupPath & "restaurar.bat")
                        If r = True Then
                            System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
                            Shell(Application.StartupPath & "restaurar.bat", AppWinStyle.MinimizedFocus, True, 2000)
                            Kill(Application.StartupPath & "restaurar.bat")

                            ' A copy failure here reaches the catch below, which logs it, shows a
                            ' message and records a notification.
                            FileCopy(rut_serv2.Text & "BShubc.fdb", "c:\infoDtpv\BShubc.fdb")
                        Else
                            ' A failed batch write shows a short message and records a
                            ' notification but does not exit explicitly. Control simply runs on to
                            ' End Select.
                            MsgBox("sucedio un error al respaldar")

                            insertar_notificacion("Copia Servidor - Error al intentar respaldar la base de datos. ", "0")

                        End If
                    Catch ex As Exception
                        gestion_de_error(ex.ToString)
                        MsgBox("Ha ocurrido un error al intentar restaurar la base de datos", MsgBoxStyle.Critical, "Error al Restaurar")
                        insertar_notificacion("Copia Servidor - Error al intentar restaurar la base de datos. " + ex.ToString, "0")

                    End Try

                Catch ex As Exception

                    gestion_de_error(ex.ToString)
                    MsgBox("Ha ocurrido un error al intentar restaurar la base de datos", MsgBoxStyle.Critical, "Error al Restaurar")
                    insertar_notificacion("Copia Servidor - Error al intentar restaurar la base de datos. " + ex.ToString, "0")

                    Exit Sub
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Turns one value into a single batch-file argument in two passes. The first pass quotes the
    ''' value for the usual Windows command-line parser. The second protects the result from cmd by
    ''' doubling % and putting a caret before each of ^ &amp; | &lt; &gt; ( ) " and !. Carriage
    ''' returns and line feeds are dropped so the value cannot split the one-line batch. Nothing is
    ''' treated as empty and yields a quoted empty argument.
    ''' </summary>
    Private Function argumento_bat(ByVal valor As String) As String
        Dim argv As New System.Text.StringBuilder()
        ' Counts a run of backslashes that has not been written yet. How many are emitted depends
        ' on the character that ends the run.
        Dim barras As Integer = 0
        For Each c As Char In If(valor, "")
            If c = vbCr OrElse c = vbLf Then
                Continue For
            End If
            If c = "\"c Then
                barras += 1
                Continue For
            End If
            If c = """"c Then
                ' Before a quote, each pending backslash is doubled and one more escapes the quote
                ' itself. For a\"b, barras is 1 at the quote, so three backslashes and then the
                ' quote are written, giving a\\\"b.
                argv.Append("\"c, barras * 2 + 1)
            Else
                ' Before any other character, backslashes are literal and are written unchanged,
                ' so c:\dir stays c:\dir.
                argv.Append("\"c, barras)
            End If
            barras = 0
            argv.Append(c)
        Next
        ' A trailing run is doubled because the closing quote follows it. c:\dir\ becomes
        ' c:\dir\\, and once wrapped as "c:\dir\\" the final quote ends the argument instead of
        ' being escaped.
        argv.Append("\"c, barras * 2)
        Dim texto As String = """" & argv.ToString() & """"
        Dim bat As New System.Text.StringBuilder()
        ' Second pass over the quoted text. For the input 50%, the first pass gives "50%" with its
        ' quotes, and this loop turns it into ^"50%%^".
        For Each c As Char In texto
            If c = "%"c Then
                bat.Append("%%")
            ElseIf "^&|<>()""!".IndexOf(c) >= 0 Then
                bat.Append("^"c).Append(c)
            Else
                bat.Append(c)
            End If
        Next
        Return bat.ToString()
    End Function

    ''' <summary>
    ''' Writes comand to the file at ruta, creating or replacing it, as UTF-8 without a byte-order
    ''' mark. It returns True only when the open, the write and the close all succeed. On any
    ''' exception the message goes to gestion_de_error and False is returned. ErrInfo is passed
    ''' ByVal, so the message stored in it does not reach the caller.
    ''' </summary>
    Public Function creararchivobat(ByVal comand As String, ByVal ruta As String, Optional ByVal ErrInfo As String = "") As Boolean
        Dim escritor As StreamWriter
        Dim resultado As Boolean = False
        Try
            'Apertura de archivo
            escritor = New StreamWriter(ruta)
            'Escritura
            escritor.Write(comand)
            'Cerrar flujo de archivo
            escritor.Close()
            resultado = True
        Catch ex As Exception
            ErrInfo = ex.Message
            gestion_de_error(ex.Message)

        End Try
        Return resultado
    End Function


    Private Sub ListadoDeFamiliasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Loads every row of familias into listfam.DataGrid1. Closing and then reopening gives the
    ''' query a freshly opened connection whatever state earlier code left it in. dbCon must already
    ''' be assigned, since Open is called even when the Nothing check skips the Close. There is no
    ''' Try, so errors from Open or Fill reach the caller.
    ''' </summary>
    Public Sub llenarfamilias()
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        dbcmd.Connection = dbCon

        Dim da As MySqlDataAdapter
        Dim cmdb As MySqlCommandBuilder
        Dim ds As DataSet

        dbcmd.CommandText = "SELECT * FROM familias"
        dbcmd.CommandType = CommandType.Text
        dbcmd.Connection = dbCon


        da = New MySqlDataAdapter(dbcmd)

        ds = New DataSet()
        ' Fill runs the SELECT on the open connection and builds one table in ds. Tables(0) is
        ' that result, and binding its DefaultView shows it in the grid.
        da.Fill(ds)
        listfam.DataGrid1.DataSource = ds.Tables(0).DefaultView
        dbCon.Close()

    End Sub


    ''' <summary>
    ''' Same close, open, fill, close sequence as llenarfamilias, binding every row of camareros to
    ''' listcama.DataGrid1.
    ''' </summary>
    Public Sub llenarcamareros()
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        dbcmd.Connection = dbCon

        Dim da As MySqlDataAdapter
        Dim cmdb As MySqlCommandBuilder
        Dim ds As DataSet

        dbcmd.CommandText = "SELECT * FROM camareros"
        dbcmd.CommandType = CommandType.Text
        dbcmd.Connection = dbCon


        da = New MySqlDataAdapter(dbcmd)

        ds = New DataSet()
        da.Fill(ds)
        listcama.DataGrid1.DataSource = ds.Tables(0).DefaultView
        dbCon.Close()

    End Sub


    ''' <summary>
    ''' Same camareros query as llenarcamareros, but bound to Vendedores.DataGrid4, so each of these
    ''' two grids is refreshed only by its own method.
    ''' </summary>
    Public Sub llenarcamareros_nuevo()
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        dbcmd.Connection = dbCon

        Dim da As MySqlDataAdapter
        Dim cmdb As MySqlCommandBuilder
        Dim ds As DataSet

        dbcmd.CommandText = "SELECT * FROM camareros"
        dbcmd.CommandType = CommandType.Text
        dbcmd.Connection = dbCon


        da = New MySqlDataAdapter(dbcmd)

        ds = New DataSet()
        da.Fill(ds)
        Vendedores.DataGrid4.DataSource = ds.Tables(0).DefaultView
        dbCon.Close()

    End Sub

    ''' <summary>
    ''' Same sequence, binding every row of usuarios to listclie.DataGrid1.
    ''' </summary>
    Public Sub llenarusuarios_cli()
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If


        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        dbcmd.Connection = dbCon

        Dim da As MySqlDataAdapter
        Dim ds As DataSet

        dbcmd.CommandText = "SELECT * FROM usuarios"
        dbcmd.CommandType = CommandType.Text
        dbcmd.Connection = dbCon

        da = New MySqlDataAdapter(dbcmd)

        ds = New DataSet()
        da.Fill(ds)
        listclie.DataGrid1.DataSource = ds.Tables(0).DefaultView
        dbCon.Close()


    End Sub

    Public Sub llenarusuarios_correo()
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If


        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        dbcmd.Connection = dbCon

        Dim da As MySqlDataAdapter
        Dim ds As DataSet

        dbcmd.CommandText = "SELECT id,email,nombre,apellidos FROM usuarios"
        dbcmd.CommandType = CommandType.Text
        dbcmd.Connection = dbCon

        da = New MySqlDataAdapter(dbcmd)

        ds = New DataSet()
        da.Fill(ds)
        dbCon.Close()


    End Sub


    ''' <summary>
    ''' Same sequence, binding every row of tipo_cliente to tipcli.DataGrid3.
    ''' </summary>
    Public Sub llenartipocli()
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If


        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        dbcmd.Connection = dbCon

        Dim da As MySqlDataAdapter
        Dim ds As DataSet

        dbcmd.CommandText = "SELECT * FROM tipo_cliente"
        dbcmd.CommandType = CommandType.Text
        dbcmd.Connection = dbCon

        da = New MySqlDataAdapter(dbcmd)

        ds = New DataSet()
        da.Fill(ds)

        tipcli.DataGrid3.DataSource = ds.Tables(0).DefaultView
        dbCon.Close()


    End Sub


    ''' <summary>
    ''' Lists only the fecha column of the excepciones rows for the given tpv whose tramo_horario is
    ''' '0', bound to tarifas.DataGridView1.
    ''' </summary>
    Public Sub llenarexcep(ByVal tpv As String)
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        dbcmd.Connection = dbCon

        Dim da As MySqlDataAdapter
        Dim ds As DataSet

        dbcmd.CommandText = "SELECT fecha FROM excepciones where tpv = @tpv and tramo_horario = '0';"
        ' The tpv value is sent as a parameter rather than inside the SQL text. Nothing is sent as
        ' an empty string, which matches only rows whose tpv is empty.
        dbcmd.Parameters.AddWithValue("@tpv", If(tpv, ""))
        dbcmd.CommandType = CommandType.Text
        dbcmd.Connection = dbCon

        da = New MySqlDataAdapter(dbcmd)

        ds = New DataSet()
        da.Fill(ds)
        tarifas.DataGridView1.DataSource = ds.Tables(0).DefaultView
        dbCon.Close()

    End Sub


    ''' <summary>
    ''' Same sequence, binding every row of articulos to listart.DataGrid1.
    ''' </summary>
    Public Sub llenararticulos()
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        dbcmd.Connection = dbCon

        Dim da As MySqlDataAdapter
        Dim ds As DataSet

        dbcmd.CommandText = "SELECT * FROM articulos"
        dbcmd.CommandType = CommandType.Text
        dbcmd.Connection = dbCon


        da = New MySqlDataAdapter(dbcmd)

        ds = New DataSet()
        da.Fill(ds)
        listart.DataGrid1.DataSource = ds.Tables(0).DefaultView
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Same sequence, binding every row of ingredientes to Listingre.DataGrid1.
    ''' </summary>
    Public Sub llenaringredientes()


        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If


        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        dbcmd.Connection = dbCon

        Dim da As MySqlDataAdapter
        Dim ds As DataSet

        dbcmd.CommandText = "SELECT * FROM ingredientes"
        dbcmd.CommandType = CommandType.Text
        dbcmd.Connection = dbCon


        da = New MySqlDataAdapter(dbcmd)

        ds = New DataSet()
        da.Fill(ds)
        Listingre.DataGrid1.DataSource = ds.Tables(0).DefaultView
        dbCon.Close()

    End Sub


    ''' <summary>
    ''' Copies the registrado setting into regi and reads or writes nothing else.
    ''' </summary>
    Private Sub comprobar_registro_dtpv()

        regi = My.Settings.registrado

    End Sub


    ''' <summary>
    ''' Copies the prueba and f_prueba settings into regipru and regipru2.
    ''' </summary>
    Private Sub comprobar_prueba_dtpv()

        regipru = My.Settings.prueba
        regipru2 = My.Settings.f_prueba

    End Sub


    ''' <summary>
    ''' Gives 18 selectors on altaarticulo the same ingredient list: ComboBox2 to ComboBox11 and
    ''' ComboBox13 to ComboBox20, leaving ComboBox12 untouched. It works in three passes: clear all
    ''' of them, add a blank first entry to each, then add one entry per ingredientes row.
    ''' </summary>
    Public Sub llenaringaltaart()
        With altaarticulo
            .ComboBox2.Items.Clear()
            .ComboBox3.Items.Clear()
            .ComboBox4.Items.Clear()
            .ComboBox5.Items.Clear()
            .ComboBox6.Items.Clear()
            .ComboBox7.Items.Clear()
            .ComboBox8.Items.Clear()
            .ComboBox9.Items.Clear()
            .ComboBox10.Items.Clear()
            .ComboBox11.Items.Clear()
            .ComboBox13.Items.Clear()
            .ComboBox14.Items.Clear()
            .ComboBox15.Items.Clear()
            .ComboBox16.Items.Clear()
            .ComboBox17.Items.Clear()
            .ComboBox18.Items.Clear()
            .ComboBox19.Items.Clear()
            .ComboBox20.Items.Clear()
        End With


        ' The blank entry at index 0 is always present, so the SelectedIndex = 0 assignments at
        ' the end are valid even when ingredientes has no rows.
        With altaarticulo
            .ComboBox2.Items.Add("")
            .ComboBox3.Items.Add("")
            .ComboBox4.Items.Add("")
            .ComboBox5.Items.Add("")
            .ComboBox6.Items.Add("")
            .ComboBox7.Items.Add("")
            .ComboBox8.Items.Add("")
            .ComboBox9.Items.Add("")
            .ComboBox10.Items.Add("")
            .ComboBox11.Items.Add("")
            .ComboBox13.Items.Add("")
            .ComboBox14.Items.Add("")
            .ComboBox15.Items.Add("")
            .ComboBox16.Items.Add("")
            .ComboBox17.Items.Add("")
            .ComboBox18.Items.Add("")
            .ComboBox19.Items.Add("")
            .ComboBox20.Items.Add("")
        End With

        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        dbcmd.Connection = dbCon
        dbcmd.CommandText = "SELECT * FROM ingredientes"
        dbcmd.CommandType = CommandType.Text
        dbcmd.Connection = dbCon
        ' Rows arrive in the order the query returns them. Each row is formatted as id, a spaced
        ' hyphen and descripcion, so id 7 with descripcion Harina becomes "7 - Harina", and that
        ' same text is added to every selector.
        Dim reader As IDataReader = dbcmd.ExecuteReader()
        While (reader.Read())


            With altaarticulo

                .ComboBox2.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox3.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox4.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox5.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox6.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox7.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox8.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox9.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox10.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox11.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox13.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox14.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox15.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox16.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox17.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox18.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox19.Items.Add(reader("id") & " - " & reader("descripcion"))
                .ComboBox20.Items.Add(reader("id") & " - " & reader("descripcion"))

            End With
        End While


        dbCon.Close()
        ' Selecting index 0 leaves every selector on the blank entry, so any choice made before
        ' the refill is discarded.
        With altaarticulo
            .ComboBox2.SelectedIndex = 0
            .ComboBox3.SelectedIndex = 0
            .ComboBox4.SelectedIndex = 0
            .ComboBox5.SelectedIndex = 0
            .ComboBox6.SelectedIndex = 0
            .ComboBox7.SelectedIndex = 0
            .ComboBox8.SelectedIndex = 0
            .ComboBox9.SelectedIndex = 0
            .ComboBox10.SelectedIndex = 0
            .ComboBox11.SelectedIndex = 0
            .ComboBox13.SelectedIndex = 0
            .ComboBox14.SelectedIndex = 0
            .ComboBox15.SelectedIndex = 0
            .ComboBox16.SelectedIndex = 0
            .ComboBox17.SelectedIndex = 0
            .ComboBox18.SelectedIndex = 0
            .ComboBox19.SelectedIndex = 0
            .ComboBox20.SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Same reader pattern as llenaringaltaart, but for the single altaPlatos.ComboBox1. Index 0
    ''' holds the prompt "Seleccionar Ingrediente" instead of a blank entry.
    ''' </summary>
    Public Sub llenaringaltaplat()
        With altaPlatos
            .ComboBox1.Items.Clear()
            .ComboBox1.Items.Add("Seleccionar Ingrediente")
        End With

        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        dbcmd.Connection = dbCon
        dbcmd.CommandText = "SELECT * FROM ingredientes"
        dbcmd.CommandType = CommandType.Text
        dbcmd.Connection = dbCon
        Dim reader As IDataReader = dbcmd.ExecuteReader()

        While (reader.Read())
            With altaPlatos

                .ComboBox1.Items.Add(reader("id") & " - " & reader("descripcion"))

            End With
        End While
        dbCon.Close()
        With altaPlatos
            ' Index 0 is the prompt added at the top, so the box always starts on it, even when no
            ' ingredient rows were read.
            .ComboBox1.SelectedIndex = 0
        End With
    End Sub

End Class
