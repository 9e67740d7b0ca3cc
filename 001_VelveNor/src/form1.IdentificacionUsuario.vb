' Fills selection lists from the `usuarios` and `camareros` tables and identifies a staff member
' from `camareros`, either by user name or by card number. Every method uses the shared `dbCon`
' connection in the same order: close it, open it, run one query, read every row, then close it
' again. Each call therefore leaves the connection closed, and no two of these methods can share
' an open reader. Identifying by user name copies the row's fields into this form and enables or
' disables menu items from permission columns. Identifying by card copies the row into the `tpv`
' and `Carta_Virtual` forms instead.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the matched row's `id` by both identification methods; the last row read wins when
    ''' several match.
    ''' </summary>
    Public ID_Usuario As String
    Public N_usuario As String
    ''' <summary>
    ''' Holds the `password` column of the row matched by `identificacion_usuario`; the card method
    ''' does not set it.
    ''' </summary>
    Public N_U_password As String
    ''' <summary>
    ''' `identificacion_usuario` declares a local variable with this same name, which shadows this
    ''' field, so that method does not assign it.
    ''' </summary>
    Public encargado As String
    ''' <summary>
    ''' Set from the `filename` column and passed, together with the image bytes, to `Bytes_imagen`.
    ''' </summary>
    Public nombre_imagen As String

    ''' <summary>
    ''' Rebuilds two lists at once, each with a placeholder at index 0 followed by one entry per
    ''' `usuarios` row. A row with id 7 produces "7 - ", then `nombre`, a space and `apellidos`.
    ''' </summary>
    Public Sub llenartodos_usuarios()

        listtick.cliente.Items.Clear()
        Listado_de_Cursos_Abonos.cliente.Items.Clear()

        ' The placeholder is always at index 0, so real users start at index 1 in both lists.
        listtick.cliente.Items.Add("Todos los usuarios")
        Listado_de_Cursos_Abonos.cliente.Items.Add("Todos")

        listtick.cliente.SelectedIndex = 0
        Listado_de_Cursos_Abonos.cliente.SelectedIndex = 0

        ' Opening a connection that is already open throws, so any earlier state is closed first.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()

        Dim command As MySqlCommand
        Dim reader As IDataReader

        command = New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM usuarios"
        command.CommandType = CommandType.Text
        ' If the query fails, the notification is logged and the method exits, leaving only the
        ' placeholders in both lists.
        Try
            reader = command.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            dbCon.Close()
            Exit Sub
        End Try

        While reader.Read()
            ' `CStr` needs non-null `nombre` and `apellidos`; `id` is turned into text by the `&`
            ' concatenation.
            listtick.cliente.Items.Add(reader("id") & " - " & CStr(reader("nombre")) & " " & CStr(reader("apellidos")))
            Listado_de_Cursos_Abonos.cliente.Items.Add(reader("id") & " - " & CStr(reader("nombre")) & " " & CStr(reader("apellidos")))
        End While
        reader = Nothing
        dbCon.Close()

    End Sub
    ''' <summary>
    ''' Lists one entry per `camareros` row by `nombre`, after a fixed placeholder at index 0. Query
    ''' errors are shown in a message box rather than logged as a notification.
    ''' </summary>
    Public Sub llenar_vendedores_usu()

        listusu.vendedor.Items.Clear()
        listusu.vendedor.Items.Add("Todos los Camareros")
        listusu.vendedor.SelectedIndex = 0

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()

        Dim command As MySqlCommand
        Dim reader As IDataReader

        command = New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM camareros"
        command.CommandType = CommandType.Text
        Try
            reader = command.ExecuteReader()
        Catch ex As Exception
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            Exit Sub
        End Try

        While reader.Read()
            listusu.vendedor.Items.Add(reader("nombre"))
        End While
        reader = Nothing
        dbCon.Close()

    End Sub
    ''' <summary>
    ''' Looks up `camareros` rows whose `usuario` equals the argument and applies each row to this
    ''' form. If no row matches, the loop never runs, so fields, labels and menus keep whatever the
    ''' previous call left.
    ''' </summary>
    Public Sub identificacion_usuario(ByVal usuario As String)

        Dim aux As Boolean = True

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If

        ' When the connection cannot open, the error is shown, logged and passed to
        ' `gestion_de_error`, and nothing else changes.
        Try
            dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            insertar_notificacion("Error " & myerror.Message, "0")
            gestion_de_error(myerror.Message)
            aux = False
            Exit Sub
        End Try

        Dim command As MySqlCommand
        Dim reader As IDataReader

        command = New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM `camareros` WHERE `usuario`=@usuario;"
        ' The name is passed as a parameter, so quotes in it cannot change the SQL text.
        command.Parameters.AddWithValue("@usuario", usuario)
        command.CommandType = CommandType.Text
        ' This call has no `Try`, so a query failure is raised to the caller with the connection
        ' still open.
        reader = command.ExecuteReader()

        While reader.Read()

            ID_Usuario = reader("id")
            N_usuario = reader("usuario")

            Label1.Text = N_usuario
            Dim photo_aux As Byte()
            ' `photo_aux` stays `Nothing` when the `imagen` column is missing or cannot be read as
            ' bytes, and that `Nothing` is passed on to `Bytes_imagen`.
            Try
                photo_aux = reader("imagen")
            Catch ex As Exception

            End Try

            nombre_imagen = reader("filename")
            Dim activo As String = reader("activo")
            Dim encargado As String = reader("encargado")
            Dim gestion As String = reader("gestion")

            Me.N_U_password = reader("password")

            ' Everything is enabled first for any matched user. The permission checks further down
            ' then decide the final state only of the items they cover. Items without a permission
            ' column, such as the `tpv` buttons and the "new" menu items, stay enabled.
            NuevoCamareroToolStripMenuItem.Enabled = True
            LocalesYTPVsToolStripMenuItem.Enabled = True
            NuevoArticuloToolStripMenuItem.Enabled = True
            NuevoIngredienteToolStripMenuItem.Enabled = True
            NuevaFamiliaToolStripMenuItem.Enabled = True
            VentasToolStripMenuItem.Enabled = True

            tpv.Button8.Enabled = True
            tpv.Button9.Enabled = True
            tpv.Button10.Enabled = True
            tpv.Button11.Enabled = True
            tpv.Button12.Enabled = True

            fpago.GroupBox1.Enabled = True
            listclie.modi.Enabled = True
            listart.Button2.Enabled = True
            listcama.modi.Enabled = True
            Listingre.Button5.Enabled = True
            AnalisisSaldosRecargasConsumosToolStripMenuItem.Enabled = True
            listfam.Button5.Enabled = True
            usuariosCamarerosToolStripMenuItem.Enabled = True
            ConfiguracionToolStripMenuItem.Enabled = True
            BaseDeDatosToolStripMenuItem.Enabled = True
            LocalesYTPVsToolStripMenuItem.Enabled = True
            FamiliasToolStripMenuItem.Enabled = True
            ListadoDeArqueosToolStripMenuItem.Enabled = True
            ListadoDeTicketsVentasToolStripMenuItem.Enabled = True


            ' An inactive user disables Button1 and shows Label2. An active user enables
            ' Button1 again; Label2 is shown from the start.
            If activo = "1" Then
                Button1.Enabled = True
            Else
                Button1.Enabled = False
                Label2.Visible = True
            End If
            If encargado = "1" Then

            End If
            ' Each permission block follows one rule: a value of "1" enables the item, and any
            ' other value disables it. A missing column or a failed comparison is caught and also
            ' disables it. For example, `configuracion` = "0" leaves Configuracion disabled, even
            ' though it was enabled above.
            Try
                If reader("configuracion") = "1" Then
                    ConfiguracionToolStripMenuItem.Enabled = True
                Else
                    ConfiguracionToolStripMenuItem.Enabled = False
                End If
            Catch ex As Exception
                ConfiguracionToolStripMenuItem.Enabled = False
            End Try
            Try
                If reader("vendedores") = "1" Then
                    usuariosCamarerosToolStripMenuItem.Enabled = True
                Else
                    usuariosCamarerosToolStripMenuItem.Enabled = False
                End If
            Catch ex As Exception
                usuariosCamarerosToolStripMenuItem.Enabled = False
            End Try
            Try
                If reader("usuarios") = "1" Then
                    UsuariosToolStripMenuItem1.Enabled = True
                Else
                    UsuariosToolStripMenuItem1.Enabled = False
                End If
            Catch ex As Exception
                UsuariosToolStripMenuItem1.Enabled = False
            End Try
            Try
                If reader("departamentos") = "1" Then
                    DepartamentosToolStripMenuItem1.Enabled = True
                Else
                    DepartamentosToolStripMenuItem1.Enabled = False
                End If
            Catch ex As Exception
                DepartamentosToolStripMenuItem1.Enabled = False
            End Try
            Try
                If reader("fichajes") = "1" Then
                    FichajesToolStripMenuItem1.Enabled = True
                Else
                    FichajesToolStripMenuItem1.Enabled = False
                End If
            Catch ex As Exception
                FichajesToolStripMenuItem1.Enabled = False
            End Try
            Try
                If reader("incidencias") = "1" Then
                    IncidenciasToolStripMenuItem1.Enabled = True
                Else
                    IncidenciasToolStripMenuItem1.Enabled = False
                End If
            Catch ex As Exception
                IncidenciasToolStripMenuItem1.Enabled = False
            End Try

            Try
                If reader("accesos") = "1" Then
                    ListadoDeAccesosToolStripMenuItem.Enabled = True
                Else
                    ListadoDeAccesosToolStripMenuItem.Enabled = False
                End If
            Catch ex As Exception
                ListadoDeAccesosToolStripMenuItem.Enabled = False
            End Try

            Try
                If reader("horarios") = "1" Then
                    HorariosToolStripMenuItem1.Enabled = True
                Else
                    HorariosToolStripMenuItem1.Enabled = False
                End If
            Catch ex As Exception
                HorariosToolStripMenuItem1.Enabled = False
            End Try
            Try
                If reader("codigos") = "1" Then
                    ToolStripMenuItem9.Enabled = True
                Else
                    ToolStripMenuItem9.Enabled = False
                End If
            Catch ex As Exception
                ToolStripMenuItem9.Enabled = False
            End Try
            Try
                If reader("familias") = "1" Then
                    FamiliasToolStripMenuItem.Enabled = True
                Else
                    FamiliasToolStripMenuItem.Enabled = False
                End If
            Catch ex As Exception
                FamiliasToolStripMenuItem.Enabled = False
            End Try
            Try
                If reader("ofertas") = "1" Then
                    OfertasStockToolStripMenuItem.Enabled = True
                Else
                    OfertasStockToolStripMenuItem.Enabled = False
                End If
            Catch ex As Exception
                OfertasStockToolStripMenuItem.Enabled = False
            End Try
            Try
                If reader("reservas") = "1" Then
                    ReservasToolStripMenuItem.Enabled = True
                Else
                    ReservasToolStripMenuItem.Enabled = False
                End If
            Catch ex As Exception
                ReservasToolStripMenuItem.Enabled = False
            End Try
            Try
                If reader("ventas") = "1" Then
                    VentasToolStripMenuItem.Enabled = True
                Else
                    VentasToolStripMenuItem.Enabled = False
                End If
            Catch ex As Exception
                VentasToolStripMenuItem.Enabled = False
            End Try
            ' `LocalesYTPVsToolStripMenuItem` is enabled twice above, but this column sets its
            ' final state.
            Try
                If reader("locales") = "1" Then
                    LocalesYTPVsToolStripMenuItem.Enabled = True
                Else
                    LocalesYTPVsToolStripMenuItem.Enabled = False
                End If
            Catch ex As Exception
                LocalesYTPVsToolStripMenuItem.Enabled = False
            End Try
            Try
                If reader("configuracion_tpv") = "1" Then
                    ToolStripMenuItem2.Enabled = True
                Else
                    ToolStripMenuItem2.Enabled = False
                End If
            Catch ex As Exception
                ToolStripMenuItem2.Enabled = False
            End Try

            ' The menu image is cleared before the copy, so if taking the picture box image fails,
            ' the previous user's picture does not remain.
            UsuarioToolStripMenuItem.Image = Nothing
            Bytes_imagen(photo_aux, nombre_imagen, PictureBox1)
            Try
                UsuarioToolStripMenuItem.Image = PictureBox1.Image
            Catch ex As Exception

            End Try

        End While

        dbCon.Close()

    End Sub
    ''' <summary>
    ''' Finds `camareros` rows by `n_TARJETA` and writes the id and user name into both
    ''' `Carta_Virtual` and `tpv`. The `activo`, `encargado` and `gestion` flags are stored on
    ''' `tpv`. Unlike `identificacion_usuario`, it changes no menu or button on this form.
    ''' </summary>
    Public Sub identificacion_usuario_TARJETA(ByVal TARJETA As String)

        Dim aux As Boolean = True

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If

        Try
            dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            insertar_notificacion("Error " & myerror.Message, "0")
            gestion_de_error(myerror.Message)
            aux = False
            Exit Sub
        End Try

        ' Inside this block, the dotted members belong to `tpv`, while `ID_Usuario` and the
        ' `Carta_Virtual` lines refer to this form and that other form.
        With tpv

            Dim command As MySqlCommand
            Dim reader As IDataReader

            command = New MySqlCommand
            command.Connection = dbCon
            command.CommandText = "SELECT * FROM `camareros` WHERE `n_TARJETA`=@tarjeta;"
            ' The card number is passed as a parameter rather than being joined into the SQL text.
            command.Parameters.AddWithValue("@tarjeta", TARJETA)

            command.CommandType = CommandType.Text
            ' No `Try` wraps the query, so a failure is raised to the caller with the connection
            ' still open.
            reader = command.ExecuteReader()


            While reader.Read()

                ' With no matching card, neither form is changed and `ID_Usuario` keeps its
                ' earlier value.
                ID_Usuario = reader("id")

                Carta_Virtual.codcam.Text = reader("id")
                Carta_Virtual.n_usuario = reader("usuario")
                Carta_Virtual.Nvend.Text = reader("usuario")
                .codcam.Text = reader("id")
                .N_usuario = reader("usuario")
                ' The label shows the same user name just stored in `tpv.N_usuario`.
                .Nvend.Text = .N_usuario
                .activo = reader("activo")
                .encargado = reader("encargado")
                .gestion = reader("gestion")

                If .activo = "1" Then
                Else
                End If
                If .encargado = "1" Then

                Else
                End If
                If .gestion = "1" Then

                Else

                End If

            End While
            ' The reader is closed before the connection is closed below.
            reader.Close()

        End With

        dbCon.Close()

    End Sub
End Class
