' Reads and writes MySQL tables for several forms through one shared connection, dbCon. It saves
' edits to tpv, salas and tipo_cliente rows, inserts new tpv, tag-number and web course-payment
' rows, and fills other forms' grids with search results from usuarios, articulos, tpv and salas.
' The write routines and the tpv/salas grid loaders close dbCon if it exists, reopen it, run one
' command and close it again. The showgridbus_* searches leave the connection to the adapter.
' Every value comes from controls on other forms, so those forms must hold the current entries
' before a routine is called.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Saves the edited tpv row identified by codseccionn. N_Local is stored as the text of
    ''' depsecn's selected index: the first item gives "0", the third gives "2", and no selection
    ''' gives "-1".
    ''' </summary>
    Sub guardartpv()

        ' Closing any open connection first keeps the Open below from failing on an already-open
        ' connection. Open still needs dbCon to have been created elsewhere, or it fails on
        ' Nothing.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim sqlcmd As New MySqlCommand
        sqlcmd.CommandText = "update tpv set descripcion= @descripcion, " & _
                             "N_Local= @n_local " & _
                             "Where ID = @id"
        sqlcmd.Parameters.AddWithValue("@descripcion", tpvs.descseccionn.Text)
        sqlcmd.Parameters.AddWithValue("@n_local", CStr(tpvs.depsecn.SelectedIndex))
        sqlcmd.Parameters.AddWithValue("@id", tpvs.codseccionn.Text)
        sqlcmd.CommandType = CommandType.Text
        sqlcmd.Connection = dbCon
        sqlcmd.ExecuteNonQuery()
        dbCon.Close()
        ' The save button is disabled only after the update succeeds. If ExecuteNonQuery throws,
        ' this line and the Close above are skipped and the exception reaches the caller.
        tpvs.guarsec.Enabled = False

    End Sub


    ''' <summary>
    ''' Finds users whose nombre or apellidos contains the search text and shows id, nombre,
    ''' apellidos and telefono in reservas.DataGrid1. For example, "ana" becomes "%ana%" and matches
    ''' both "Mariana" and "Santana". An empty search gives "%%", which matches every row with a
    ''' non-null nombre or apellidos. Any % or _ typed by the user is passed through and acts as a
    ''' wildcard.
    ''' </summary>
    Public Sub showgridbus_cli(ByVal que As String)
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT id,nombre,apellidos,telefono FROM usuarios where (nombre like @que) or (apellidos like @que);"
        ' The single @que parameter serves both LIKE tests, so a row matches if either column
        ' contains the text.
        mydbcommand.Parameters.AddWithValue("@que", "%" & que & "%")
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        ' dbCon is not opened here; Fill opens a closed connection itself and closes it again
        ' afterwards.
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        With reservas
            Try


                mydbdataadpter.Fill(mydataset)
                ' Tables(0) holds the result of the single SELECT, and binding its DefaultView
                ' replaces whatever the grid showed before.
                .DataGrid1.DataSource = mydataset.Tables(0).DefaultView

            Catch ex As Exception
                ' On failure the grid keeps its previous rows. The error is shown to the user,
                ' then its text is passed to insertar_notificacion and to gestion_de_error.
                MsgBox("Error" & ex.ToString)
                insertar_notificacion("Error " & ex.ToString, "0")
                gestion_de_error(ex.ToString)

            End Try
        End With
    End Sub


    ''' <summary>
    ''' Same name search as showgridbus_cli, but it also returns dni and fills busqu_cli's grid.
    ''' </summary>
    Public Sub showgridbus_cli_f_iden(ByVal que As String)
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT id,nombre,apellidos,telefono,dni FROM usuarios where (nombre like @que) or (apellidos like @que);"
        mydbcommand.Parameters.AddWithValue("@que", "%" & que & "%")
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        With busqu_cli
            Try


                mydbdataadpter.Fill(mydataset)
                .DataGrid1.DataSource = mydataset.Tables(0).DefaultView

            Catch ex As Exception
                MsgBox("Error" & ex.ToString)
                insertar_notificacion("Error " & ex.ToString, "0")
                gestion_de_error(ex.ToString)

            End Try
        End With
    End Sub

    ''' <summary>
    ''' Matches a substring of dni instead of the name columns, so "123" finds "X1234567". Results
    ''' go to busqu_cli.
    ''' </summary>
    Public Sub showgridbus_cli_f_iden_dni(ByVal que As String)
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT id,nombre,apellidos,telefono,dni FROM usuarios where (dni like @que) ;"
        mydbcommand.Parameters.AddWithValue("@que", "%" & que & "%")
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        With busqu_cli

            Try
                mydbdataadpter.Fill(mydataset)
                .DataGrid1.DataSource = mydataset.Tables(0).DefaultView
            Catch ex As Exception
                MsgBox("Error" & ex.ToString)
                insertar_notificacion("Error " & ex.ToString, "0")
                gestion_de_error(ex.ToString)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Runs the same dni substring query as showgridbus_cli_f_iden_dni, but fills
    ''' Apuntase_a_curso's grid.
    ''' </summary>
    Public Sub showgridbus_cli_f_iden_dni_apun(ByVal que As String)
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT id,nombre,apellidos,telefono,dni FROM usuarios where (dni like @que) ;"
        mydbcommand.Parameters.AddWithValue("@que", "%" & que & "%")
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        With Apuntase_a_curso

            Try
                mydbdataadpter.Fill(mydataset)
                .DataGrid1.DataSource = mydataset.Tables(0).DefaultView
            Catch ex As Exception
                MsgBox("Error" & ex.ToString)
                insertar_notificacion("Error " & ex.ToString, "0")
                gestion_de_error(ex.ToString)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Name substring search that includes dni in its columns, for Apuntase_a_curso's grid.
    ''' </summary>
    Public Sub showgridbus_cli_Cursos(ByVal que As String)
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT id,nombre,apellidos,telefono,dni FROM usuarios where (nombre like @que) or (apellidos like @que);"
        mydbcommand.Parameters.AddWithValue("@que", "%" & que & "%")
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        With Apuntase_a_curso

            Try
                mydbdataadpter.Fill(mydataset)
                .DataGrid1.DataSource = mydataset.Tables(0).DefaultView
            Catch ex As Exception
                MsgBox("Error" & ex.ToString)
                insertar_notificacion("Error " & ex.ToString, "0")
                gestion_de_error(ex.ToString)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Searches articulos by a substring of descripcion or of fabricante, depending on the BUSC_ART
    ''' radio button. Either way it returns only id and descripcion, and binds them to DataGridView1
    ''' rather than DataGrid1.
    ''' </summary>
    Public Sub showgridbus_art(ByVal que As String)
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        ' Whenever RadioButton1 is not checked, the search falls to fabricante.
        If BUSC_ART.RadioButton1.Checked = True Then
            mydbcommand.CommandText = "SELECT id,descripcion FROM articulos where (descripcion like @que);"
        Else
            mydbcommand.CommandText = "SELECT id,descripcion FROM articulos where (fabricante like @que);"
        End If
        mydbcommand.Parameters.AddWithValue("@que", "%" & que & "%")
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        With BUSC_ART
            Try


                mydbdataadpter.Fill(mydataset)
                .DataGridView1.DataSource = mydataset.Tables(0).DefaultView


            Catch ex As Exception
                MsgBox("Error" & ex.ToString)
                insertar_notificacion("Error " & ex.ToString, "0")
                gestion_de_error(ex.ToString)
            End Try
        End With
    End Sub


    ''' <summary>
    ''' Looks a user up by exact ID rather than by LIKE, so the text is not wrapped in %. An empty
    ''' or unmatched value yields an empty table, and so an empty grid, not an error.
    ''' </summary>
    Public Sub showgridbusid(ByVal que As String)
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT id,nombre,apellidos,telefono FROM usuarios where ID= @que;"
        mydbcommand.Parameters.AddWithValue("@que", que)
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        With reservas
            Try


                mydbdataadpter.Fill(mydataset)
                .DataGrid1.DataSource = mydataset.Tables(0).DefaultView

            Catch ex As Exception
                MsgBox("Error" & ex.ToString)
                insertar_notificacion("Error " & ex.ToString, "0")
                gestion_de_error(ex.ToString)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Exact-ID lookup for Apuntase_a_curso's grid. Unlike that form's name search, its columns
    ''' omit dni.
    ''' </summary>
    Public Sub showgridbusid_Curso(ByVal que As String)
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT id,nombre,apellidos,telefono FROM usuarios where ID= @que;"
        mydbcommand.Parameters.AddWithValue("@que", que)
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        With Apuntase_a_curso
            Try


                mydbdataadpter.Fill(mydataset)
                .DataGrid1.DataSource = mydataset.Tables(0).DefaultView

            Catch ex As Exception
                MsgBox("Error" & ex.ToString)
                insertar_notificacion("Error " & ex.ToString, "0")
                gestion_de_error(ex.ToString)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Exact-ID lookup for busqu_cli's grid. Its columns also omit the dni that the name and dni
    ''' searches on that form return.
    ''' </summary>
    Public Sub showgridbusid_f_iden(ByVal que As String)
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT id,nombre,apellidos,telefono FROM usuarios where ID= @que;"
        mydbcommand.Parameters.AddWithValue("@que", que)
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        With busqu_cli
            Try


                mydbdataadpter.Fill(mydataset)
                .DataGrid1.DataSource = mydataset.Tables(0).DefaultView

            Catch ex As Exception
                MsgBox("Error" & ex.ToString)
                insertar_notificacion("Error " & ex.ToString, "0")
                gestion_de_error(ex.ToString)
            End Try
        End With
    End Sub


    ''' <summary>
    ''' Exact match of one card value against both tarjeta and tarjeta2, so a user is found by
    ''' either card. Results go to Apuntase_a_curso's grid.
    ''' </summary>
    Public Sub showgridbus_Tarj_Curso(ByVal que As String)
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT id,nombre,apellidos,telefono FROM usuarios where tarjeta= @que or tarjeta2 = @que;"
        mydbcommand.Parameters.AddWithValue("@que", que)
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        With Apuntase_a_curso
            Try


                mydbdataadpter.Fill(mydataset)
                .DataGrid1.DataSource = mydataset.Tables(0).DefaultView

            Catch ex As Exception
                MsgBox("Error" & ex.ToString)
                insertar_notificacion("Error " & ex.ToString, "0")
                gestion_de_error(ex.ToString)
            End Try
        End With
    End Sub


    ''' <summary>
    ''' Saves the edited salas row identified by codseccionn: description, room number and diner
    ''' count as typed, and the dining-room number as the index of depsecn's selection.
    ''' </summary>
    Sub guardarsalas()

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim sqlcmd As New MySqlCommand
        sqlcmd.CommandText = "update salas set descripcion= @descripcion, " & _
        "n_sala = @n_sala, n_comensales = @n_comensales, " & _
                             "N_comedor= @n_comedor " & _
                             "Where ID = @id"
        sqlcmd.Parameters.AddWithValue("@descripcion", salas.descseccionn.Text)
        sqlcmd.Parameters.AddWithValue("@n_sala", salas.n_salan.Text)
        sqlcmd.Parameters.AddWithValue("@n_comensales", salas.comensalesn.Text)
        ' Stored as index text. Choosing the third comedor writes "2", and no selection writes
        ' "-1".
        sqlcmd.Parameters.AddWithValue("@n_comedor", CStr(salas.depsecn.SelectedIndex))
        sqlcmd.Parameters.AddWithValue("@id", salas.codseccionn.Text)
        sqlcmd.CommandType = CommandType.Text
        sqlcmd.Connection = dbCon
        sqlcmd.ExecuteNonQuery()
        dbCon.Close()
        salas.guarsec.Enabled = False


    End Sub

    ''' <summary>
    ''' Updates only n_comensales_temp for the given salas ID, leaving the other columns as they
    ''' are. Like guardarsalas, it disables salas.guarsec after a successful update.
    ''' </summary>
    Sub guardarcomensales_temp(ByVal id As String, ByVal valor As String)

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim sqlcmd As New MySqlCommand
        sqlcmd.CommandText = "update salas set n_comensales_temp = @valor Where ID = @id"
        sqlcmd.Parameters.AddWithValue("@valor", valor)
        sqlcmd.Parameters.AddWithValue("@id", id)
        sqlcmd.CommandType = CommandType.Text
        sqlcmd.Connection = dbCon
        sqlcmd.ExecuteNonQuery()
        dbCon.Close()
        salas.guarsec.Enabled = False


    End Sub

    ''' <summary>
    ''' Saves the edited tipo_cliente row from tipcli's fields. The row is located by ID from elcod,
    ''' so Codigo itself can be changed. The discount is sent as the typed text. No button state is
    ''' changed here.
    ''' </summary>
    Sub modificartipocli()

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        With tipcli
            Dim sqlcmd As New MySqlCommand
            sqlcmd.CommandText = "update tipo_cliente set Codigo = @codigo, " & _
                                 "descripcion= @descripcion, " & _
                                 "descuento= @descuento " & _
                                 "Where ID = @id"
            sqlcmd.Parameters.AddWithValue("@codigo", .modcod.Text)
            sqlcmd.Parameters.AddWithValue("@descripcion", .moddesc.Text)
            sqlcmd.Parameters.AddWithValue("@descuento", .moddescu.Text)
            sqlcmd.Parameters.AddWithValue("@id", .elcod.Text)
            sqlcmd.CommandType = CommandType.Text
            sqlcmd.Connection = dbCon
            sqlcmd.ExecuteNonQuery()
            dbCon.Close()
        End With
    End Sub
    ''' <summary>
    ''' Lists every column of the tpv rows whose N_Local equals depsec's selected index. The index
    ''' is joined into the SQL text as a number, so with nothing selected the filter becomes N_Local
    ''' = -1.
    ''' </summary>
    Sub showgridtpv()

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT * FROM tpv where N_Local = " & tpvs.depsec.SelectedIndex
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        Try
            mydbdataadpter.Fill(mydataset)
            tpvs.DataGrid3.DataSource = mydataset.Tables(0).DefaultView

        Catch ex As Exception
            ' Clearing the grid on failure keeps rows from a previously selected local from
            ' staying on screen.
            tpvs.DataGrid3.DataSource = Nothing
            MsgBox("Error" & ex.ToString)
            insertar_notificacion("Error " & ex.ToString, "0")
            gestion_de_error(ex.ToString)
        End Try

        ' dbCon was opened explicitly before Fill, and Fill leaves an already-open connection
        ' open, so this Close releases it. It is skipped if Fill throws something other than what
        ' the Catch handles.
        dbCon.Close()
    End Sub


    ''' <summary>
    ''' Same pattern as showgridtpv, for salas rows whose N_comedor equals salas.depsec's selected
    ''' index. The grid is bound to salas.DataGrid3.
    ''' </summary>
    Sub showgridsalas()

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT * FROM salas where N_comedor = " & salas.depsec.SelectedIndex
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        Try
            mydbdataadpter.Fill(mydataset)
            salas.DataGrid3.DataSource = mydataset.Tables(0).DefaultView
        Catch ex As Exception
            salas.DataGrid3.DataSource = Nothing
            MsgBox("Error" & ex.ToString)
            insertar_notificacion("Error " & ex.ToString, "0")
            gestion_de_error(ex.ToString)
        End Try


        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Loads a narrower salas view (id, n_sala, descripcion, n_comensales) for tpv_salas. It
    ''' filters on the index of that form's ComboBox1.
    ''' </summary>
    Sub showgridsalas_tpv()

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim mydbdataadpter As MySqlDataAdapter
        Dim mydataset As DataSet
        Dim mydbcommand As MySqlCommand
        mydbcommand = New MySqlCommand
        mydbcommand.Connection = dbCon
        mydbcommand.CommandText = "SELECT id,n_sala,descripcion,n_comensales FROM salas where N_comedor = " & tpv_salas.ComboBox1.SelectedIndex
        mydbcommand.CommandType = CommandType.Text
        mydbcommand.Connection = dbCon
        mydbdataadpter = New MySqlDataAdapter(mydbcommand)
        mydataset = New DataSet
        Try
            mydbdataadpter.Fill(mydataset)
            tpv_salas.DataGrid3.DataSource = mydataset.Tables(0).DefaultView
        Catch ex As Exception
            tpv_salas.DataGrid3.DataSource = Nothing
            MsgBox("Error" & ex.ToString)
            insertar_notificacion("Error " & ex.ToString, "0")
            gestion_de_error(ex.ToString)
        End Try


        dbCon.Close()
    End Sub


    ''' <summary>
    ''' Inserts a new tpv row. It takes the local from depsec, the same combo showgridtpv filters
    ''' on, not from the edit combo depsecn. No ID is supplied, and the grid is not refreshed here,
    ''' so showgridtpv must run again to show the row.
    ''' </summary>
    Sub nuevatpv()

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim sqlcmd As New MySqlCommand
        sqlcmd.CommandText = "INSERT INTO tpv (n_local, descripcion) values(@n_local, @descripcion)"
        sqlcmd.Parameters.AddWithValue("@n_local", CStr(tpvs.depsec.SelectedIndex))
        sqlcmd.Parameters.AddWithValue("@descripcion", tpvs.descseccion.Text)
        sqlcmd.CommandType = CommandType.Text
        sqlcmd.Connection = dbCon
        sqlcmd.ExecuteNonQuery()
        dbCon.Close()

    End Sub

    ''' <summary>
    ''' Adds one tags_numeros row linking an article ID to a tag serial number. When vendido is
    ''' omitted, it is stored as "0". This routine does no duplicate check, so each call inserts
    ''' another row.
    ''' </summary>
    Sub nuevo_tag_numero(ByVal id_Art As String, ByVal id_tag As String, Optional vendido As String = "0")

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim sqlcmd As New MySqlCommand
        sqlcmd.CommandText = "INSERT INTO tags_numeros (ID_articulo, N_TAG_Serie,vendido) values(@id_articulo, @n_tag_serie, @vendido)"
        sqlcmd.Parameters.AddWithValue("@id_articulo", id_Art)
        sqlcmd.Parameters.AddWithValue("@n_tag_serie", id_tag)
        sqlcmd.Parameters.AddWithValue("@vendido", vendido)
        sqlcmd.CommandType = CommandType.Text
        sqlcmd.Connection = dbCon
        sqlcmd.ExecuteNonQuery()
        dbCon.Close()

    End Sub


    ''' <summary>
    ''' Records a course to be paid through the web. The client fields come from
    ''' kiosko_datos_de_usuario and the course fields from Kiosko_pagar_Cuota. The new row's id
    ''' comes from ultcurso_web, and afterwards that id is written to Kiosko_Navegador.NOP.
    ''' </summary>
    Public Sub insertar_curso_para_pagar_por_web()
        Dim nuevo_id As String, fecha As String, activa_permiso As String

        ' The id is fetched before the connection is closed and reopened below.
        nuevo_id = ultcurso_web()
        With Kiosko_pagar_Cuota
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            ' Today's date, year first with zero-padded month and day. The "/" in the format is
            ' the current culture's date separator, so the separator in the stored text follows
            ' the machine's settings.
            fecha = Format(Now().Date, "yyyy/MM/dd")
            ' activa_permiso is "1" exactly when GroupBox2 is visible on the payment form, and "0"
            ' otherwise.
            If .GroupBox2.Visible = True Then
                activa_permiso = "1"
            Else
                activa_permiso = "0"
            End If

            Dim sqlcmd As New MySqlCommand
            ' pagado and referencia_pago are literals, so every new row starts with pagado '0' and
            ' an empty payment reference. The remaining columns come from the parameters below.
            sqlcmd.CommandText = "INSERT INTO Cursos_a_pagar_por_webs (id,id_cliente,nombre_cliente,apellidos_cliente,fecha,fechadesde,fechahasta,id_curso,decripcion_curso,activa_permiso,puerta_Asociada,cod_calendario,precio,pagado,referencia_pago) " & _
                                 "values(@id, @id_cliente, @nombre_cliente, @apellidos_cliente, @fecha, @fechadesde, @fechahasta, @id_curso, @decripcion_curso, @activa_permiso, @puerta_asociada, @cod_calendario, @precio,'0','')"
            sqlcmd.Parameters.AddWithValue("@id", nuevo_id)
            sqlcmd.Parameters.AddWithValue("@id_cliente", kiosko_datos_de_usuario.ID.Text)
            sqlcmd.Parameters.AddWithValue("@nombre_cliente", kiosko_datos_de_usuario.Nombre.Text)
            sqlcmd.Parameters.AddWithValue("@apellidos_cliente", kiosko_datos_de_usuario.apellidos.Text)
            sqlcmd.Parameters.AddWithValue("@fecha", fecha)
            sqlcmd.Parameters.AddWithValue("@fechadesde", .fechalistados1.Text)
            sqlcmd.Parameters.AddWithValue("@fechahasta", .fechalistados2.Text)
            sqlcmd.Parameters.AddWithValue("@id_curso", .id_curso.Text)
            sqlcmd.Parameters.AddWithValue("@decripcion_curso", .desc_curso.Text)
            sqlcmd.Parameters.AddWithValue("@activa_permiso", activa_permiso)
            sqlcmd.Parameters.AddWithValue("@puerta_asociada", .n_puerta.Text)
            sqlcmd.Parameters.AddWithValue("@cod_calendario", .cod_calenda_horario.Text)
            sqlcmd.Parameters.AddWithValue("@precio", .PC1.Text)
            sqlcmd.CommandType = CommandType.Text
            sqlcmd.Connection = dbCon
            sqlcmd.ExecuteNonQuery()
            dbCon.Close()
            ' NOP receives the id only after the insert succeeds. If ExecuteNonQuery throws, NOP
            ' keeps its old value and dbCon is left open.
            Kiosko_Navegador.NOP.Text = nuevo_id
        End With


    End Sub

End Class
