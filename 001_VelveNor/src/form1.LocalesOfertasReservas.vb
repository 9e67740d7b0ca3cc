' Loads and saves the records behind several forms through MySQL: locales, grupo and comedores
' names, offers and articles for label printing, the print queue, and table and machine
' reservations. The results go straight into the other forms' grids and text boxes. Each method
' closes the connection if it exists, opens it, runs one parameterised command, and then either
' binds the first table of a DataSet to a grid or runs a non-query. The save and insert methods
' then call the matching private showgrid method, which opens dbCon again to re-query and rebind
' the edited grid. The single-value lookups and the TAGS_Numeros update use dbCon4 instead, so
' calling them never closes dbCon.
Imports System
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports System.Net.Mail
Imports System.Management
Imports System.Drawing.Printing
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Private nom As String
    ''' <summary>
    ''' Status-bar label whose text nombre_local sets to the descripcion of the chosen local.
    ''' </summary>
    Friend WithEvents nombrelocal As System.Windows.Forms.ToolStripStatusLabel

    ''' <summary>
    ''' Looks up a local by id and writes its descripcion into nombrelocal. If several rows match,
    ''' the last one read wins, and if none match, the label keeps its previous text. If the query
    ''' cannot run, the error text goes to insertar_notificacion and the method returns without
    ''' touching the label.
    ''' </summary>
    Public Sub nombre_local(ByVal id As String)
        ' Close comes before Open because opening a connection that is already open throws an
        ' InvalidOperationException. Every method in this class repeats this step.
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        Dim dbCmd As MySqlCommand
        Dim reader As IDataReader
        dbCon.Open()
        dbCmd = New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT * FROM locales where id = @id;"
        dbCmd.Parameters.AddWithValue("@id", id)

        Try
            reader = dbCmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("nom local - error" + ex.ToString, "0")
            Exit Sub
        End Try
        While reader.Read()
            Try
                ' A failed conversion of this column, such as a NULL descripcion, is swallowed so
                ' the loop goes on to the next row.
                nombrelocal.Text = reader("descripcion")
            Catch ex As Exception
            End Try

        End While
        reader.Close()
        reader = Nothing
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Returns the descripcion of the departamento with this id. It returns "Nulo" when the query
    ''' cannot run, and Nothing when no row matches, because descripcion is then never assigned.
    ''' </summary>
    Public Function nombre_departamento(ByVal id As String) As String
        If dbCon4 IsNot Nothing Then
            dbCon4.Close()
        End If
        Dim dbCmd As MySqlCommand
        Dim reader As IDataReader
        dbCon4.Open()
        dbCmd = New MySqlCommand
        dbCmd.Connection = dbCon4
        dbCmd.CommandText = "SELECT descripcion FROM departamentos where id = @id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        Dim descripcion As String
        Try
            reader = dbCmd.ExecuteReader()
        Catch ex As Exception
            Return "Nulo"
        End Try
        While reader.Read()
            Try
                descripcion = reader("descripcion")
            Catch ex As Exception
            End Try

        End While
        reader.Close()
        reader = Nothing
        dbCon4.Close()
        Return descripcion
    End Function
    ''' <summary>
    ''' Same shape as nombre_departamento, but reads the seccion column of secciones, with the same
    ''' "Nulo" and Nothing results.
    ''' </summary>
    Public Function nombre_seccion(ByVal id As String) As String
        If dbCon4 IsNot Nothing Then
            dbCon4.Close()
        End If
        Dim dbCmd As MySqlCommand
        Dim reader As IDataReader
        dbCon4.Open()
        dbCmd = New MySqlCommand
        dbCmd.Connection = dbCon4
        dbCmd.CommandText = "SELECT seccion FROM secciones where id = @id;"
        dbCmd.Parameters.AddWithValue("@id", id)
        Dim descripcion As String
        Try
            reader = dbCmd.ExecuteReader()
        Catch ex As Exception
            Return "Nulo"
        End Try
        While reader.Read()
            Try
                descripcion = reader("seccion")
            Catch ex As Exception
            End Try

        End While
        reader.Close()
        reader = Nothing
        dbCon4.Close()
        Return descripcion
    End Function
    ''' <summary>
    ''' Saves the edited name of a local from the locales form, taking the id from coddepartamenton
    ''' and the new text from descdepartamenton. Once the update is written, it rebinds DataGrid2
    ''' through showgridlocales and disables guardep.
    ''' </summary>
    Public Sub guardarlocal()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd As New MySqlCommand
        With cmd
            .CommandText = "update locales set descripcion= @descripcion Where ID = @id"
            .Parameters.AddWithValue("@descripcion", locales.descdepartamenton.Text)
            .Parameters.AddWithValue("@id", locales.coddepartamenton.Text)
        End With
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()
        dbCon.Close()
        Me.showgridlocales()
        locales.guardep.Enabled = False
    End Sub
    ''' <summary>
    ''' Writes the serial number and the sold flag of one TAGS_Numeros row, chosen by ID, with all
    ''' three values bound as string parameters. The affected-row count is ignored, so an ID that
    ''' matches nothing changes nothing and raises no error.
    ''' </summary>
    Public Sub guardartag_numero(ByVal ID_TAG As String, ByVal NTAG As String, ByVal esta_Vendido As String)
        If dbCon4 IsNot Nothing Then
            dbCon4.Close()
        End If
        dbCon4.Open()
        Dim cmd As New MySqlCommand
        With cmd
            .CommandText = "update TAGS_Numeros set N_TAG_serie= @ntag, vendido = @vendido Where ID = @id"
            .Parameters.AddWithValue("@ntag", NTAG)
            .Parameters.AddWithValue("@vendido", esta_Vendido)
            .Parameters.AddWithValue("@id", ID_TAG)
        End With
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon4
        cmd.ExecuteNonQuery()
        dbCon4.Close()
    End Sub
    ''' <summary>
    ''' Same save pattern as guardarlocal for the grupo table: it reads the id and the text from the
    ''' grupos form, then rebinds its grid through showgridgrupos.
    ''' </summary>
    Public Sub guardarmod_grupo()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd As New MySqlCommand
        With cmd
            .CommandText = "update grupo set descripcion= @descripcion Where ID = @id"
            .Parameters.AddWithValue("@descripcion", grupos.descdepartamenton.Text)
            .Parameters.AddWithValue("@id", grupos.coddepartamenton.Text)
        End With
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()
        dbCon.Close()
        Me.showgridgrupos()
        grupos.guardep.Enabled = False
    End Sub
    ''' <summary>
    ''' Same save pattern as guardarlocal for the comedores table: it reads from configsalas, then
    ''' rebinds its grid through showgridcome.
    ''' </summary>
    Public Sub guardarcomedor()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd As New MySqlCommand
        With cmd
            .CommandText = "update comedores set descripcion= @descripcion Where ID = @id"
            .Parameters.AddWithValue("@descripcion", configsalas.descdepartamenton.Text)
            .Parameters.AddWithValue("@id", configsalas.coddepartamenton.Text)
        End With
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()
        dbCon.Close()
        Me.showgridcome()
        configsalas.guardep.Enabled = False
    End Sub
    ''' <summary>
    ''' Reloads every locales row into locales.DataGrid2. The grid is bound to the DataView of the
    ''' first table, so it shows every column the table has.
    ''' </summary>
    Private Sub showgridlocales()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT * FROM locales"
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        Dim dbAdapter As MySqlDataAdapter
        dbAdapter = New MySqlDataAdapter(dbCmd)
        Dim dSet As New DataSet
        dbAdapter.Fill(dSet)
        locales.DataGrid2.DataSource = dSet.Tables(0).DefaultView
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Lists the offers whose date range covers the whole listing interval: Fecha_desde must be on
    ''' or before fechalistados1, and FECHA_HASTA on or after fechalistados2. For example, an offer
    ''' running from the 1st to the 31st appears for a listing from the 5th to the 10th, but one
    ''' running from the 7th to the 31st does not. The dates are sent as the text boxes' strings.
    ''' </summary>
    Public Sub showgrid_ofertas()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT * FROM Ofertas where (Fecha_desde <= @desde) and (FECHA_HASTA >= @hasta);"
        dbCmd.Parameters.AddWithValue("@desde", alta_Oferta.fechalistados1.Text)
        dbCmd.Parameters.AddWithValue("@hasta", alta_Oferta.fechalistados2.Text)
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        Dim dbAdapter As MySqlDataAdapter
        dbAdapter = New MySqlDataAdapter(dbCmd)
        Dim dSet As New DataSet
        dbAdapter.Fill(dSet)
        alta_Oferta.DataGrid4.DataSource = dSet.Tables(0).DefaultView
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Fills the label form's offer grid with the offers that start or end inside the chosen
    ''' interval, then puts a checkbox column named Seleccion in front for picking offers. An offer
    ''' that starts before the interval and ends after it meets neither BETWEEN condition, so it is
    ''' not listed.
    ''' </summary>
    Public Sub showgrid_ofertas_eti()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        etiquetas.DataGrid4.Columns.Clear()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT * FROM Ofertas where (Fecha_desde between @desde and @hasta) or (fecha_hasta between @desde and @hasta);"
        dbCmd.Parameters.AddWithValue("@desde", etiquetas.fechalistados1.Text)
        dbCmd.Parameters.AddWithValue("@hasta", etiquetas.fechalistados2.Text)
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        Dim dbAdapter As MySqlDataAdapter
        dbAdapter = New MySqlDataAdapter(dbCmd)
        Dim dSet As New DataSet
        dbAdapter.Fill(dSet)
        etiquetas.DataGrid4.DataSource = dSet.Tables(0).DefaultView
        Dim ColumnCheckBox As New DataGridViewCheckBoxColumn
        With ColumnCheckBox
            .HeaderText = "Seleccionar"
            .Name = "Seleccion"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .FlatStyle = FlatStyle.Standard
            .CellTemplate = New DataGridViewCheckBoxCell()
            .CellTemplate.Style.BackColor = Drawing.Color.Beige
        End With
        ' Inserting at index 0 after binding moves every data column one place to the right, so
        ' Seleccion is column 0 of this grid.
        etiquetas.DataGrid4.Columns.Insert(0, ColumnCheckBox)
        dbCon.Close()
        dbCon2.Close()
        dbCon3.Close()
    End Sub
    ''' <summary>
    ''' Fills the label form's article grid, filtered by the family code at the front of ComboBox2's
    ''' text. It adds the same Seleccion checkbox column as showgrid_ofertas_eti.
    ''' </summary>
    Public Sub showgrid_art_fam_eti()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        etiquetas.DataGrid5.Columns.Clear()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        Dim cadena As String
        Dim cadena2 As String
        Dim longcadena As Integer
        Dim cont As Integer
        longcadena = Len(etiquetas.ComboBox2.Text)
        ' Keeps everything before the first space as the family code, so "12 Bebidas" gives "12".
        ' If the text has no space, cadena2 stays Nothing.
        For cont = 1 To longcadena
            cadena = Mid(etiquetas.ComboBox2.Text, cont, 1)    'obtenemos caracter a caracter.
            If cadena = " " Then        'si es espacio (valor en el que cortar) generaremos nueva cadena.
                Dim long_cad_nueva As Integer
                long_cad_nueva = cont - 1   'la longitud de la nueva cadena será la del contador menos uno (quitamos el espacio)
                cadena2 = Mid(etiquetas.ComboBox2.Text, 1, long_cad_nueva)  'creamos la nueva cadena
                Exit For
            End If
        Next
        ' A code of "0" means no family filter and loads every article. Any other code matches an
        ' article when any of its ten family columns equals that code.
        If cadena2 = "0" Then
            dbCmd.CommandText = "SELECT * FROM Articulos;"
        Else
            dbCmd.CommandText = "SELECT * FROM Articulos where (familia = @familia) or (familia2 = @familia) or (familia3 = @familia) or (familia4 = @familia) or (familia5 = @familia) or (familia6 = @familia) or (familia7 = @familia) or (familia8 = @familia) or (familia9 = @familia) or (familia10 = @familia);"
            ' If() turns a Nothing code into an empty string, so text without a space filters on
            ' an empty family value.
            dbCmd.Parameters.AddWithValue("@familia", If(cadena2, ""))
        End If

        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        Dim dbAdapter As MySqlDataAdapter
        dbAdapter = New MySqlDataAdapter(dbCmd)
        Dim dSet As New DataSet
        dbAdapter.Fill(dSet)
        etiquetas.DataGrid5.DataSource = dSet.Tables(0).DefaultView
        Dim ColumnCheckBox As New DataGridViewCheckBoxColumn
        With ColumnCheckBox
            .HeaderText = "Seleccionar"
            .Name = "Seleccion"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .FlatStyle = FlatStyle.Standard
            .CellTemplate = New DataGridViewCheckBoxCell()
            .CellTemplate.Style.BackColor = Drawing.Color.Beige
        End With
        etiquetas.DataGrid5.Columns.Insert(0, ColumnCheckBox)
        dbCon.Close()
        dbCon2.Close()
        dbCon3.Close()
    End Sub
    Private Sub showgridgrupos()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT * FROM grupo"
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        Dim dbAdapter As MySqlDataAdapter
        dbAdapter = New MySqlDataAdapter(dbCmd)
        Dim dSet As New DataSet
        dbAdapter.Fill(dSet)
        grupos.DataGrid2.DataSource = dSet.Tables(0).DefaultView
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Binds the article ids queued in cola_impresion to etiquetas.DataGrid1, and shows that grid's
    ''' RowCount in n_Eti.
    ''' </summary>
    Public Sub showgrid_cola_impre()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT id_articulo FROM cola_impresion"
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        Dim dbAdapter As MySqlDataAdapter
        dbAdapter = New MySqlDataAdapter(dbCmd)
        Dim dSet As New DataSet
        dbAdapter.Fill(dSet)
        etiquetas.DataGrid1.DataSource = dSet.Tables(0).DefaultView
        etiquetas.n_Eti.Text = CStr(etiquetas.DataGrid1.RowCount)
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Reloads every comedores row into configsalas.DataGrid2. guardarcomedor and nuevocomedor call
    ''' it after they write.
    ''' </summary>
    Private Sub showgridcome()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT * FROM comedores"
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        Dim dbAdapter As MySqlDataAdapter
        dbAdapter = New MySqlDataAdapter(dbCmd)
        Dim dSet As New DataSet
        dbAdapter.Fill(dSet)
        configsalas.DataGrid2.DataSource = dSet.Tables(0).DefaultView
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Lists the current local's reservations for one comedor on the chosen date. The comedor value
    ''' is ComboBox1's SelectedIndex as text, so the first entry matches comedor "0", and a combo
    ''' with nothing selected sends "-1".
    ''' </summary>
    Public Sub showgridreservas()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT id,cod_cliente,nombre_cliente,apellidos_cliente,telefono_cliente,comedor,sala,hora,comensales,comentarios FROM reservas where ( local = @local) and (comedor = @comedor)and ( fecha = @fecha);"
        dbCmd.Parameters.AddWithValue("@local", Nlocal.Text)
        dbCmd.Parameters.AddWithValue("@comedor", CStr(reservas.ComboBox1.SelectedIndex))
        dbCmd.Parameters.AddWithValue("@fecha", reservas.fechareservas.Text)
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        Dim dbAdapter As MySqlDataAdapter
        dbAdapter = New MySqlDataAdapter(dbCmd)
        Dim dSet As New DataSet
        dbAdapter.Fill(dSet)
        reservas.datagrid2.DataSource = dSet.Tables(0).DefaultView
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Same as showgridreservas, but lists every comedor of the local on that date.
    ''' </summary>
    Public Sub showgridreservas_todos()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT id,cod_cliente,nombre_cliente,apellidos_cliente,telefono_cliente,comedor,sala,hora,comensales,comentarios FROM reservas where ( local = @local) and ( fecha = @fecha);"
        dbCmd.Parameters.AddWithValue("@local", Nlocal.Text)
        dbCmd.Parameters.AddWithValue("@fecha", reservas.fechareservas.Text)
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        Dim dbAdapter As MySqlDataAdapter
        dbAdapter = New MySqlDataAdapter(dbCmd)
        Dim dSet As New DataSet
        dbAdapter.Fill(dSet)
        reservas.datagrid2.DataSource = dSet.Tables(0).DefaultView
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Lists the machine reservations for the current local, the machine type given by the
    ''' SelectedIndex as in showgridreservas, and the chosen date, then colours each row by
    ''' attendance.
    ''' </summary>
    Public Sub showgridreservas_maquinas()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT id,cod_cliente,nombre_cliente,apellidos_cliente,telefono_cliente,Tipo_maquina,maquina,hora,numero_usuarios,asistio FROM reservas_maquinas where ( local = @local) and (tipo_maquina = @tipo_maquina) and ( fecha = @fecha);"
        dbCmd.Parameters.AddWithValue("@local", Nlocal.Text)
        dbCmd.Parameters.AddWithValue("@tipo_maquina", CStr(Reservas_maquinas.ComboBox1.SelectedIndex))
        dbCmd.Parameters.AddWithValue("@fecha", Reservas_maquinas.fechareservas.Text)
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        Dim dbAdapter As MySqlDataAdapter
        dbAdapter = New MySqlDataAdapter(dbCmd)
        Dim dSet As New DataSet
        dbAdapter.Fill(dSet)
        Reservas_maquinas.datagrid2.DataSource = dSet.Tables(0).DefaultView
        dbCon.Close()
        Dim con As Integer
        Dim tot As Integer
        Dim dato As String
        ' Cell 9 is asistio, the tenth column of the SELECT list. A value of "1" gives a white row
        ' with black text. Any other value, including a NULL that ToString turns into an empty
        ' string, gives a red row with white text.
        tot = Reservas_maquinas.datagrid2.RowCount - 1
        For con = 0 To tot
            dato = Reservas_maquinas.datagrid2.Rows(con).Cells(9).Value.ToString
            If dato = "1" Then
                Reservas_maquinas.datagrid2.Rows(con).DefaultCellStyle.BackColor = Color.White
                Reservas_maquinas.datagrid2.Rows(con).DefaultCellStyle.ForeColor = Color.Black
            Else
                Reservas_maquinas.datagrid2.Rows(con).DefaultCellStyle.BackColor = Color.Red
                Reservas_maquinas.datagrid2.Rows(con).DefaultCellStyle.ForeColor = Color.White
            End If
        Next

    End Sub
    ''' <summary>
    ''' Same listing and row colouring as showgridreservas_maquinas, but without the machine-type
    ''' filter.
    ''' </summary>
    Public Sub showgridreservas_todos_maquinas()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECt id,cod_cliente,nombre_cliente,apellidos_cliente,telefono_cliente,Tipo_maquina,maquina,hora,numero_usuarios,asistio FROM reservas_maquinas where ( local = @local) and ( fecha = @fecha);"
        dbCmd.Parameters.AddWithValue("@local", Nlocal.Text)
        dbCmd.Parameters.AddWithValue("@fecha", Reservas_maquinas.fechareservas.Text)
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        Dim dbAdapter As MySqlDataAdapter
        dbAdapter = New MySqlDataAdapter(dbCmd)
        Dim dSet As New DataSet
        dbAdapter.Fill(dSet)
        Reservas_maquinas.datagrid2.DataSource = dSet.Tables(0).DefaultView
        dbCon.Close()
        Dim con As Integer
        Dim tot As Integer
        Dim dato As String
        tot = Reservas_maquinas.datagrid2.RowCount - 1
        For con = 0 To tot
            dato = Reservas_maquinas.datagrid2.Rows(con).Cells(9).Value.ToString
            If dato = "1" Then
                Reservas_maquinas.datagrid2.Rows(con).DefaultCellStyle.BackColor = Color.White
                Reservas_maquinas.datagrid2.Rows(con).DefaultCellStyle.ForeColor = Color.Black
            Else
                Reservas_maquinas.datagrid2.Rows(con).DefaultCellStyle.BackColor = Color.Red
                Reservas_maquinas.datagrid2.Rows(con).DefaultCellStyle.ForeColor = Color.White
            End If
        Next

    End Sub
    ''' <summary>
    ''' Inserts a local named from descdepartamento, rebinds the locales grid, and puts the value
    ''' returned by ultloc into locales.cod.
    ''' </summary>
    Public Sub nuevolocal()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.CommandText = "INSERT INTO locales (descripcion) values(@descripcion)"
        dbCmd.Parameters.AddWithValue("@descripcion", locales.descdepartamento.Text)
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        dbCmd.ExecuteNonQuery()
        ' The grid refresh runs before ultloc, so the new row is already visible when cod is
        ' filled.
        Me.showgridlocales()
        locales.cod.Text = ultloc()
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Same insert pattern as nuevolocal for the grupo table: it reads from the grupos form and
    ''' fills coddepartamento with the value returned by ultgrupo.
    ''' </summary>
    Public Sub nuevogrupo()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.CommandText = "INSERT INTO grupo (descripcion) values(@descripcion)"
        dbCmd.Parameters.AddWithValue("@descripcion", grupos.descdepartamento.Text)
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        dbCmd.ExecuteNonQuery()
        Me.showgridgrupos()
        grupos.coddepartamento.Text = ultgrupo()
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Appends one article id to cola_impresion, then calls showgrid_cola_impre so the queue grid
    ''' and the n_Eti count reflect the new entry.
    ''' </summary>
    Public Sub añadir_a_lista_impresion(ByVal id_Art As String)
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.CommandText = "INSERT INTO cola_impresion (id_articulo) values(@id_articulo)"
        dbCmd.Parameters.AddWithValue("@id_articulo", id_Art)
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        dbCmd.ExecuteNonQuery()
        Me.showgrid_cola_impre()
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Same insert pattern as nuevolocal for the comedores table: it reads from configsalas and
    ''' fills coddepartamento with the value returned by ultcom.
    ''' </summary>
    Public Sub nuevocomedor()
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.CommandText = "INSERT INTO comedores (descripcion) values(@descripcion)"
        dbCmd.Parameters.AddWithValue("@descripcion", configsalas.descdepartamento.Text)
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbCon
        dbCmd.ExecuteNonQuery()
        Me.showgridcome()
        configsalas.coddepartamento.Text = ultcom()
        dbCon.Close()
    End Sub

End Class
