' Loads rows from a MySQL database into grids and controls on other forms: access logs, users,
' networked PCs, work calendars, vendors and live door events. Most grid methods follow one
' pattern. The method lends the shared dbCon to the target form, closes and reopens it, builds a
' command, fills a DataSet through a MySqlDataAdapter and binds the first table's DefaultView to a
' grid. It then closes the connection and clears the form's reference. Section lists use a second
' connection, dbCon2. The user detail and status readers walk an IDataReader row by row. Most
' failures go to insertar_notificacion rather than being thrown.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region "Gestion USUARIOS"
    ''' <summary>
    ''' Shows every row of acc_temp in listusu.DataGridView2 without filtering, so the grid columns
    ''' follow whatever columns that table has.
    ''' </summary>
    Public Sub showgridacc_nuevo_usu()
        Dim u As Integer = 1
        ' The target form holds the same connection object only while the grid loads, and gives it
        ' up again at the end of the method.
        listusu.dbCon = dbCon
        ' The connection is closed before Open so the method starts from a closed state even if an
        ' earlier caller left it open; opening an already open connection would throw.
        If (dbCon Is Nothing) = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM acc_temp;"
        command.CommandType = CommandType.Text
        command.Connection = dbCon
        Dim adaptador As New MySqlDataAdapter(command)
        Dim setDatos As New DataSet
        adaptador.Fill(setDatos, "accesos_temp")
        ' Binding the DefaultView rather than the table lets the grid sort and filter without
        ' changing the DataSet.
        listusu.DataGridView2.DataSource = setDatos.Tables(0).DefaultView
        dbCon.Close()
        listusu.dbCon = Nothing
    End Sub
    ''' <summary>
    ''' Lists the accesos rows whose codusuario equals the text typed in listacc.codigo_acc, binding
    ''' them to listacc.DataGrid4.
    ''' </summary>
    Public Sub showgridacc_cod()
        Dim u As Integer = 1
        listacc.dbCon = dbCon
        If (dbCon Is Nothing) = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM accesos where (codusuario = @codusuario);"
        ' The code is passed as a parameter rather than joined into the SQL text, so quotes in the
        ' text box cannot change the query.
        command.Parameters.AddWithValue("@codusuario", listacc.codigo_acc.Text)
        command.CommandType = CommandType.Text
        command.Connection = dbCon
        Dim adaptador As New MySqlDataAdapter(command)
        Dim setDatos As New DataSet
        adaptador.Fill(setDatos, "accesos")
        listacc.DataGrid4.DataSource = setDatos.Tables(0).DefaultView
        dbCon.Close()
        listacc.dbCon = Nothing
    End Sub
    ''' <summary>
    ''' Rebuilds the seccion combo box on listusu from the secciones table, using dbCon2 so it can
    ''' run while dbCon is busy in a caller such as SHOWDATA.
    ''' </summary>
    Public Sub llenarseccioneslistado()
        With listusu
            .seccion.Items.Clear()
            ' The placeholder sits at index 0, so the first section read lands at index 1.
            ' SHOWDATA relies on this when it uses the stored seccion number as a list position.
            .seccion.Items.Add("Escoja Seccion")
            If (dbCon2 Is Nothing) = False Then
                dbCon2.Close()
            End If
            dbCon2.Open()
            Dim comman As MySqlCommand
            comman = New MySqlCommand
            comman.Connection = dbCon2
            comman.CommandText = "SELECT * FROM secciones"
            comman.CommandType = CommandType.Text
            Dim leer As IDataReader = Nothing
            Try
                leer = comman.ExecuteReader()
            Catch ex As Exception

                ' On failure the combo holds only the placeholder and the method returns before
                ' the read loop.
                insertar_notificacion("Error " & ex.ToString, "0")
                Exit Sub
            End Try
            ' Each item is shown as "id - name". For example, a row with id 3 and seccion Almacen
            ' becomes "3 - Almacen", in the order the reader returns the rows.
            While leer.Read()
                'llenar seccion y departamento
                .seccion.Items.Add(leer("id") & " - " & leer("seccion"))
            End While
            leer = Nothing
            dbCon2.Close()
        End With
    End Sub
    ''' <summary>
    ''' Fills listusu's detail controls from the usuarios table, rebuilding the section list first
    ''' so seccion.SelectedIndex has items to point at.
    ''' </summary>
    Private Sub SHOWDATA()
        'primero llenamos las secciones Y departamentos
        llenarseccioneslistado()
        Dim leer As IDataReader = Nothing
        With listusu
            'y listamos todos los datos de la tabla usuarios
            If (dbCon Is Nothing) = False Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim comman As MySqlCommand
            comman = New MySqlCommand
            comman.Connection = dbCon
            comman.CommandText = "SELECT * FROM usuarios"
            comman.CommandType = CommandType.Text
            Try
                leer = comman.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()
                Exit Sub
            End Try
            Dim actv As Integer
            ' The Finally closes the reader and the connection even when a column read or a
            ' SelectedIndex assignment throws partway through a row.
            Try
            ' The query has no WHERE clause, and each row overwrites the same controls. After the
            ' loop the form shows the last row the server returned, and with no rows the controls
            ' keep their earlier values.
            While leer.Read()
                .cod.Text = leer("id")
                .nombre.Text = leer("nombre")

                ' Assigning a NULL column to Text throws. The catch clears the control, so a
                ' NULL in APELLIDOS, email or tarjeta shows an empty field. A NULL in a column
                ' read without a Try throws out of the method.
                Try
                    .apellidos.Text = leer("APELLIDOS")
                Catch ex As Exception
                    .apellidos.Text = ""
                End Try
                .telefono.Text = leer("telefono")
                Try
                    .email.Text = leer("email")
                Catch ex As Exception
                    .email.Text = ""
                End Try
                Try
                    .Ntarjeta.Text = leer("tarjeta")
                Catch ex As Exception
                    .Ntarjeta.Text = ""
                End Try

                .falta.Text = leer("fechaalta")
                .CARGO.Text = leer("CARGO")
                .ANACIMIENTO.Text = leer("ANACIMIENTO")
                .INFOEXTRA.Text = leer("INFOEXTRA")
                ' HORARIO and DEPARTAMENTO are numbers used directly as list positions. A value
                ' past the last item makes SelectedIndex throw, which leaves the method through
                ' the Finally.
                .horario.SelectedIndex = leer("HORARIO")
                .departamento.SelectedIndex = leer("DEPARTAMENTO")
                ' With the placeholder at index 0, a stored seccion of 2 selects the second row
                ' read from secciones, and 0 selects "Escoja Seccion".
                .seccion.SelectedIndex = leer("seccion")
                ' Only the value 1 ticks the Activo box; 0 or any other number leaves it clear.
                actv = leer("activo")
                If actv = 1 Then
                    .Activo.Checked = True
                Else
                    .Activo.Checked = False
                End If
            End While
            Finally
                ' If ExecuteReader failed, the Catch above has already closed the connection and
                ' left, so the Finally only runs once a reader exists.
                leer.Close()
                leer = Nothing
                dbCon.Close()
            End Try
        End With
    End Sub


    ''' <summary>
    ''' Returns True only when the usuarios row with the given id has activo equal to "1". An id
    ''' with no row leaves act unset, and the result is False.
    ''' </summary>
    Public Function es_Activo(ByVal id_usu As String) As Boolean
        ' This also rebuilds listusu's section combo through dbCon2 each time it is called, which
        ' resets the user's current selection there.
        llenarseccioneslistado()
        Dim act As String
        Dim leer As IDataReader = Nothing
        If (dbCon Is Nothing) = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim comman As MySqlCommand
        comman = New MySqlCommand
        comman.Connection = dbCon
        comman.CommandText = "SELECT activo FROM usuarios where id = @id;"
        comman.Parameters.AddWithValue("@id", id_usu)
        comman.CommandType = CommandType.Text
        Try
            leer = comman.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            ' Exit Function returns the default Boolean, so a query failure reads as an inactive
            ' user.
            Exit Function
        End Try
        ' id is expected to match at most one row. If several matched, the last activo value read
        ' would decide the result.
        While leer.Read()
            act = leer("activo")
        End While
        leer = Nothing
        dbCon.Close()
        ' The value read is compared as text, so a numeric 1 from the column becomes "1" and
        ' matches.
        If act = "1" Then
            es_Activo = True
        Else
            es_Activo = False
        End If
    End Function
    ''' <summary>
    ''' Lists all users with a fixed set of columns in Usuarios.DataGrid4. The grid's column order
    ''' follows the SELECT list.
    ''' </summary>
    Public Sub showgrid()
        Usuarios.dbCon = dbCon
        'y listamos todos los datos de la tabla usuarios
        If (dbCon Is Nothing) = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim comman As MySqlCommand
        comman = New MySqlCommand
        comman.Connection = dbCon
        comman.CommandText = "SELECT id,nombre,apellidos,dni,fechaAlta,fecha_limite,cargo,anacimiento,email,telefono FROM usuarios"
        comman.CommandType = CommandType.Text
        comman.Connection = dbCon
        Dim adaptador As New MySqlDataAdapter(comman)
        Dim setDatos As New DataSet
        ' A failed Fill is reported but not thrown, and the grid keeps whatever source it had
        ' before.
        Try
            adaptador.Fill(setDatos, "usuarios")
            Usuarios.DataGrid4.DataSource = setDatos.Tables(0).DefaultView
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try


        dbCon.Close()
        Usuarios.dbCon = Nothing
    End Sub

    ''' <summary>
    ''' Shows every row of PCRED in PCS_en_Red.DataGrid4, with the same close, open, fill and
    ''' release steps as showgrid.
    ''' </summary>
    Public Sub showgrid_pcs_A_enviar()
        PCS_en_Red.dbCon = dbCon
        If (dbCon Is Nothing) = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim comman As MySqlCommand
        comman = New MySqlCommand
        comman.Connection = dbCon
        comman.CommandText = "SELECT * FROM PCRED"
        comman.CommandType = CommandType.Text
        comman.Connection = dbCon
        Dim adaptador As New MySqlDataAdapter(comman)
        Dim setDatos As New DataSet
        Try
            adaptador.Fill(setDatos, "PC")
            PCS_en_Red.DataGrid4.DataSource = setDatos.Tables(0).DefaultView
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try


        dbCon.Close()
        PCS_en_Red.dbCon = Nothing
    End Sub
    ''' <summary>
    ''' Loads the calendar rows whose codigo_calendario matches the code and lays them out as a
    ''' month grid on Calendario_Laboral.
    ''' </summary>
    Public Sub llenar_calendario_calendario(ByVal codigo As String)
        Calendario_Laboral.dbCon = dbCon
        'y listamos los datos de la tabla calendario
        If (dbCon Is Nothing) = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim comman As MySqlCommand
        comman = New MySqlCommand
        comman.Connection = dbCon
        ' After mes come six weeks of seven days, and each day has a pair of columns: the plain
        ' one such as L___1 and an N one such as LN___1. That gives 1 + 6 × 7 × 2 = 85 columns,
        ' indexed 0 to 84. The width settings below depend on this exact order.
        comman.CommandText = "SELECT mes,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6 FROM calendario where codigo_calendario = @codigo;"
        comman.Parameters.AddWithValue("@codigo", codigo)
        comman.CommandType = CommandType.Text
        comman.Connection = dbCon
        Dim adaptador As New MySqlDataAdapter(comman)
        Dim setDatos As New DataSet
        Try
            adaptador.Fill(setDatos, "calendario")
            Calendario_Laboral.datagrid1.DataSource = setDatos.Tables(0).DefaultView
            ' Column 0 (mes) is wide; every odd index is a visible day column 20 pixels wide, and
            ' the even index after it, its N partner, is hidden. For example, 1 is L___1 and is
            ' shown, while 2 is LN___1 and is hidden.
            Calendario_Laboral.datagrid1.Columns(0).Width = 80
            Calendario_Laboral.datagrid1.Columns(1).Width = 20
            Calendario_Laboral.datagrid1.Columns(2).Visible = False
            Calendario_Laboral.datagrid1.Columns(3).Width = 20
            Calendario_Laboral.datagrid1.Columns(4).Visible = False
            Calendario_Laboral.datagrid1.Columns(5).Width = 20
            Calendario_Laboral.datagrid1.Columns(6).Visible = False
            Calendario_Laboral.datagrid1.Columns(7).Width = 20
            Calendario_Laboral.datagrid1.Columns(8).Visible = False
            Calendario_Laboral.datagrid1.Columns(9).Width = 20
            Calendario_Laboral.datagrid1.Columns(10).Visible = False
            Calendario_Laboral.datagrid1.Columns(11).Width = 20
            Calendario_Laboral.datagrid1.Columns(12).Visible = False
            Calendario_Laboral.datagrid1.Columns(13).Width = 20
            Calendario_Laboral.datagrid1.Columns(14).Visible = False
            Calendario_Laboral.datagrid1.Columns(15).Width = 20
            Calendario_Laboral.datagrid1.Columns(16).Visible = False
            Calendario_Laboral.datagrid1.Columns(17).Width = 20
            Calendario_Laboral.datagrid1.Columns(18).Visible = False
            Calendario_Laboral.datagrid1.Columns(19).Width = 20
            Calendario_Laboral.datagrid1.Columns(20).Visible = False
            Calendario_Laboral.datagrid1.Columns(21).Width = 20
            Calendario_Laboral.datagrid1.Columns(22).Visible = False
            Calendario_Laboral.datagrid1.Columns(23).Width = 20
            Calendario_Laboral.datagrid1.Columns(24).Visible = False
            Calendario_Laboral.datagrid1.Columns(25).Width = 20
            Calendario_Laboral.datagrid1.Columns(26).Visible = False
            Calendario_Laboral.datagrid1.Columns(27).Width = 20
            Calendario_Laboral.datagrid1.Columns(28).Visible = False
            Calendario_Laboral.datagrid1.Columns(29).Width = 20
            Calendario_Laboral.datagrid1.Columns(30).Visible = False
            Calendario_Laboral.datagrid1.Columns(31).Width = 20
            Calendario_Laboral.datagrid1.Columns(32).Visible = False
            Calendario_Laboral.datagrid1.Columns(33).Width = 20
            Calendario_Laboral.datagrid1.Columns(34).Visible = False
            Calendario_Laboral.datagrid1.Columns(35).Width = 20
            Calendario_Laboral.datagrid1.Columns(36).Visible = False
            Calendario_Laboral.datagrid1.Columns(37).Width = 20
            Calendario_Laboral.datagrid1.Columns(38).Visible = False
            Calendario_Laboral.datagrid1.Columns(39).Width = 20
            Calendario_Laboral.datagrid1.Columns(40).Visible = False
            Calendario_Laboral.datagrid1.Columns(41).Width = 20
            Calendario_Laboral.datagrid1.Columns(42).Visible = False
            Calendario_Laboral.datagrid1.Columns(43).Width = 20
            Calendario_Laboral.datagrid1.Columns(44).Visible = False
            Calendario_Laboral.datagrid1.Columns(45).Width = 20
            Calendario_Laboral.datagrid1.Columns(46).Visible = False
            Calendario_Laboral.datagrid1.Columns(47).Width = 20
            Calendario_Laboral.datagrid1.Columns(48).Visible = False
            Calendario_Laboral.datagrid1.Columns(49).Width = 20
            Calendario_Laboral.datagrid1.Columns(50).Visible = False
            Calendario_Laboral.datagrid1.Columns(51).Width = 20
            Calendario_Laboral.datagrid1.Columns(52).Visible = False
            Calendario_Laboral.datagrid1.Columns(53).Width = 20
            Calendario_Laboral.datagrid1.Columns(54).Visible = False
            Calendario_Laboral.datagrid1.Columns(55).Width = 20
            Calendario_Laboral.datagrid1.Columns(56).Visible = False
            Calendario_Laboral.datagrid1.Columns(57).Width = 20
            Calendario_Laboral.datagrid1.Columns(58).Visible = False
            Calendario_Laboral.datagrid1.Columns(59).Width = 20
            Calendario_Laboral.datagrid1.Columns(60).Visible = False
            Calendario_Laboral.datagrid1.Columns(61).Width = 20
            Calendario_Laboral.datagrid1.Columns(62).Visible = False
            Calendario_Laboral.datagrid1.Columns(63).Width = 20
            Calendario_Laboral.datagrid1.Columns(64).Visible = False
            Calendario_Laboral.datagrid1.Columns(65).Width = 20
            Calendario_Laboral.datagrid1.Columns(66).Visible = False
            Calendario_Laboral.datagrid1.Columns(67).Width = 20
            Calendario_Laboral.datagrid1.Columns(68).Visible = False
            Calendario_Laboral.datagrid1.Columns(69).Width = 20
            Calendario_Laboral.datagrid1.Columns(70).Visible = False
            Calendario_Laboral.datagrid1.Columns(71).Width = 20
            Calendario_Laboral.datagrid1.Columns(72).Visible = False
            Calendario_Laboral.datagrid1.Columns(73).Width = 20
            Calendario_Laboral.datagrid1.Columns(74).Visible = False
            Calendario_Laboral.datagrid1.Columns(75).Width = 20
            Calendario_Laboral.datagrid1.Columns(76).Visible = False
            Calendario_Laboral.datagrid1.Columns(77).Width = 20
            Calendario_Laboral.datagrid1.Columns(78).Visible = False
            Calendario_Laboral.datagrid1.Columns(79).Width = 20
            Calendario_Laboral.datagrid1.Columns(80).Visible = False
            Calendario_Laboral.datagrid1.Columns(81).Width = 20
            Calendario_Laboral.datagrid1.Columns(82).Visible = False
            Calendario_Laboral.datagrid1.Columns(83).Width = 20
            Calendario_Laboral.datagrid1.Columns(84).Visible = False
            ' The form's timer starts only after binding and column layout succeed; if anything
            ' above throws, the Catch is reached and the timer stays as it was.
            Calendario_Laboral.Timer1.Enabled = True
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        dbCon.Close()
        Calendario_Laboral.dbCon = Nothing
    End Sub
    ''' <summary>
    ''' Searches users whose nombre or apellidos contains que. With opcion "1" it matches all users,
    ''' with "2" only inactive ones (activo = 0), and with any other value only active ones (activo
    ''' = 1).
    ''' </summary>
    Public Sub showgridbus_usu(ByVal que As String, ByVal opcion As String)

        Usuarios.dbCon = dbCon
        'y listamos todos los datos de la tabla usuarios

        If (dbCon Is Nothing) = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim comman As MySqlCommand
        comman = New MySqlCommand
        comman.Connection = dbCon
        ' Any value other than "1" or "2", including an empty string, falls to the active-only
        ' query.
        If opcion = "1" Then
            comman.CommandText = "SELECT id,nombre,apellidos,dni,fechaAlta,fecha_limite,cargo,tarjeta,anacimiento,N_socio,telefono,email FROM usuarios where (nombre like @que) or (apellidos like @que);"
        ElseIf opcion = "2" Then
            comman.CommandText = "SELECT id,nombre,apellidos,dni,fechaAlta,fecha_limite,cargo,tarjeta,anacimiento,N_socio,telefono,email FROM usuarios where ((nombre like @que) or (apellidos like @que)) and (activo =0);"
        Else
            comman.CommandText = "SELECT id,nombre,apellidos,dni,fechaAlta,fecha_limite,cargo,tarjeta,anacimiento,N_socio,telefono,email FROM usuarios where ((nombre like @que) or (apellidos like @que)) and (activo =1);"
        End If
        ' The wildcards wrap the search text so it matches anywhere in the name. For example, "an"
        ' finds "Juan" and "Santos", and an empty que becomes "%%", which matches every non-null
        ' name.
        comman.Parameters.AddWithValue("@que", "%" & que & "%")

        comman.CommandType = CommandType.Text
        comman.Connection = dbCon
        Dim adaptador As New MySqlDataAdapter(comman)
        Dim setDatos As New DataSet
        Try
            adaptador.Fill(setDatos, "usuarios")
            Usuarios.DataGrid4.DataSource = setDatos.Tables(0).DefaultView
        Catch ex As Exception
            ' Errors are both shown to the user in a message box and logged through
            ' insertar_notificacion.
            MsgBox("Error" & ex.ToString)
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        dbCon.Close()
        Usuarios.dbCon = Nothing
    End Sub

    ''' <summary>
    ''' Searches the camareros table by nombre or apellidos for Vendedores.DataGrid4. With opcion
    ''' "1" it returns all matches; with any other value only rows with activo = 1.
    ''' </summary>
    Public Sub showgridbus_vend(ByVal que As String, ByVal opcion As String)

        Vendedores.dbCon = dbCon

        If (dbCon Is Nothing) = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim comman As MySqlCommand
        comman = New MySqlCommand
        comman.Connection = dbCon
        ' Unlike the user search, there is no inactive-only choice here.
        If opcion = "1" Then
            comman.CommandText = "SELECT id,nombre,apellidos,usuarios FROM camareros where (nombre like @que) or (apellidos like @que);"
        Else
            comman.CommandText = "SELECT id,nombre,apellidos,usuarios FROM camareros where ((nombre like @que) or (apellidos like @que)) and (activo =1);"
        End If
        comman.Parameters.AddWithValue("@que", "%" & que & "%")

        comman.CommandType = CommandType.Text
        comman.Connection = dbCon
        Dim adaptador As New MySqlDataAdapter(comman)
        Dim setDatos As New DataSet
        Try
            adaptador.Fill(setDatos, "usuarios")
            Vendedores.DataGrid4.DataSource = setDatos.Tables(0).DefaultView
        Catch ex As Exception
            MsgBox("Error" & ex.ToString)

            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        dbCon.Close()
        Vendedores.dbCon = Nothing
    End Sub
    ''' <summary>
    ''' Shows the ten newest entry and exit events from accesos, by highest id, on the live RFID
    ''' window. The door filter comes from three check boxes for doors 1, 2 and 3, and each row is
    ''' coloured by direction.
    ''' </summary>
    Public Sub showgrid_rfid_activa_movi()
        ventana_Control_rfid_Activa.dbCon = dbCon
        If (dbCon Is Nothing) = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim comman As MySqlCommand
        comman = New MySqlCommand
        comman.Connection = dbCon

        ' Every combination of the three boxes is covered. All three checked and none checked both
        ' fall to the unfiltered query, so clearing every box shows all doors rather than nothing.
        If (ventana_Control_rfid_Activa.CheckBox1.Checked = True And ventana_Control_rfid_Activa.CheckBox2.Checked = True And ventana_Control_rfid_Activa.CheckBox3.Checked = True) Then
            comman.CommandText = "SELECT id,codusuario,usuario,fecha,hora,puerta,resultado FROM accesos where (resultado = 'Persona Entra') or (resultado = 'Persona Sale') ORDER BY id DESC LIMIT 10 ;"
        ElseIf (ventana_Control_rfid_Activa.CheckBox1.Checked = True And ventana_Control_rfid_Activa.CheckBox2.Checked = False And ventana_Control_rfid_Activa.CheckBox3.Checked = False) Then
            comman.CommandText = "SELECT id,codusuario,usuario,fecha,hora,puerta,resultado FROM accesos where ((resultado = 'Persona Entra') or (resultado = 'Persona Sale')) and (puerta ='1') ORDER BY id DESC LIMIT 10 ;"
        ElseIf (ventana_Control_rfid_Activa.CheckBox1.Checked = False And ventana_Control_rfid_Activa.CheckBox2.Checked = True And ventana_Control_rfid_Activa.CheckBox3.Checked = False) Then
            comman.CommandText = "SELECT id,codusuario,usuario,fecha,hora,puerta,resultado FROM accesos where ((resultado = 'Persona Entra') or (resultado = 'Persona Sale')) and (puerta ='2') ORDER BY id DESC LIMIT 10 ;"
        ElseIf (ventana_Control_rfid_Activa.CheckBox1.Checked = False And ventana_Control_rfid_Activa.CheckBox2.Checked = False And ventana_Control_rfid_Activa.CheckBox3.Checked = True) Then
            comman.CommandText = "SELECT id,codusuario,usuario,fecha,hora,puerta,resultado FROM accesos where ((resultado = 'Persona Entra') or (resultado = 'Persona Sale')) and (puerta ='3') ORDER BY id DESC LIMIT 10 ;"
        ElseIf (ventana_Control_rfid_Activa.CheckBox1.Checked = True And ventana_Control_rfid_Activa.CheckBox2.Checked = True And ventana_Control_rfid_Activa.CheckBox3.Checked = False) Then
            comman.CommandText = "SELECT id,codusuario,usuario,fecha,hora,puerta,resultado FROM accesos where ((resultado = 'Persona Entra') or (resultado = 'Persona Sale')) and ((puerta ='1') or( puerta ='2')) ORDER BY id DESC LIMIT 10 ;"
        ElseIf (ventana_Control_rfid_Activa.CheckBox1.Checked = True And ventana_Control_rfid_Activa.CheckBox2.Checked = False And ventana_Control_rfid_Activa.CheckBox3.Checked = True) Then
            comman.CommandText = "SELECT id,codusuario,usuario,fecha,hora,puerta,resultado FROM accesos where ((resultado = 'Persona Entra') or (resultado = 'Persona Sale')) and ((puerta ='1') or( puerta ='3')) ORDER BY id DESC LIMIT 10 ;"
        ElseIf (ventana_Control_rfid_Activa.CheckBox1.Checked = False And ventana_Control_rfid_Activa.CheckBox2.Checked = True And ventana_Control_rfid_Activa.CheckBox3.Checked = True) Then
            comman.CommandText = "SELECT id,codusuario,usuario,fecha,hora,puerta,resultado FROM accesos where ((resultado = 'Persona Entra') or (resultado = 'Persona Sale')) and ((puerta ='3') or( puerta ='2')) ORDER BY id DESC LIMIT 10 ;"
        Else
            ' Reached only when no box is checked, because the seven branches above handle every
            ' other combination.
            comman.CommandText = "SELECT id,codusuario,usuario,fecha,hora,puerta,resultado FROM accesos where (resultado = 'Persona Entra') or (resultado = 'Persona Sale') ORDER BY id DESC LIMIT 10 ;"
        End If
        comman.CommandType = CommandType.Text
        comman.Connection = dbCon
        Dim adaptador As New MySqlDataAdapter(comman)
        Dim setDatos As New DataSet
        ' This Fill has no Try, so a query error propagates to the caller with the connection
        ' still open and the window still holding dbCon.
        adaptador.Fill(setDatos, "accesos")
        ventana_Control_rfid_Activa.DataGrid1.DataSource = setDatos.Tables(0).DefaultView
        ' Columns 0 (id) and 6 (resultado) are squeezed to 1 pixel. resultado stays in the grid
        ' because the colouring loop below reads it from cell 6.
        ventana_Control_rfid_Activa.DataGrid1.Columns(0).Width = 1
        ventana_Control_rfid_Activa.DataGrid1.Columns(1).Width = 55
        ventana_Control_rfid_Activa.DataGrid1.Columns(2).Width = 440
        ventana_Control_rfid_Activa.DataGrid1.Columns(3).Width = 180
        ventana_Control_rfid_Activa.DataGrid1.Columns(4).Width = 155
        ventana_Control_rfid_Activa.DataGrid1.Columns(5).Width = 120
        ventana_Control_rfid_Activa.DataGrid1.Columns(6).Width = 1
        Dim i As Integer
        Dim numrows As Integer
        Dim scantype As String
        ' RowCount − 1 is the last row index, so the loop visits every row the grid reports, up to
        ' ten data rows.
        numrows = ventana_Control_rfid_Activa.DataGrid1.RowCount - 1
        For i = 0 To numrows
            scantype = ventana_Control_rfid_Activa.DataGrid1.Rows(i).Cells(6).Value.ToString

            ' "Persona Entra" rows get dark green text, and every other row, which given the query
            ' means "Persona Sale", gets dark red.
            If scantype = "Persona Entra" Then
                ventana_Control_rfid_Activa.DataGrid1.Rows(i).DefaultCellStyle.BackColor = Color.White
                ventana_Control_rfid_Activa.DataGrid1.Rows(i).DefaultCellStyle.ForeColor = Color.DarkGreen
            Else
                ventana_Control_rfid_Activa.DataGrid1.Rows(i).DefaultCellStyle.BackColor = Color.White
                ventana_Control_rfid_Activa.DataGrid1.Rows(i).DefaultCellStyle.ForeColor = Color.DarkRed
            End If

        Next
        dbCon.Close()
        ventana_Control_rfid_Activa.dbCon = Nothing
    End Sub
#End Region
End Class
