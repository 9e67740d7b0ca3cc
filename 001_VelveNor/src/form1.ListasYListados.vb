' Fills the selection lists and result grids of several listing forms from a MySQL database
' through the shared connection dbCon. Each method closes dbCon if it exists, opens it, runs its
' query and closes it again, so no method expects another to have left it open. The user and
' incident lists put a prompt at index 0, followed by one "id - text" item per row. The grid
' methods read that text back, take the id before the first space, and treat index 0 as no user
' filter. When a query fails, the error goes to insertar_notificacion with "0" and the method
' returns early.
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports KNet
Imports System.Drawing

Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds listinci.linci, fich_man.linci and fich_man.linci2 together so that all three hold
    ''' the same entries in the same order: the prompt at index 0, then one "id - descripcion" item
    ''' per row of tipos_incidencia.
    ''' </summary>
    Private Sub llenarincidencias()
        listinci.linci.Items.Clear()
        fich_man.linci.Items.Clear()
        fich_man.linci2.Items.Clear()
        listinci.linci.Items.Add("Escoja Tipo de Incidencia")
        fich_man.linci.Items.Add("Escoja Tipo de Incidencia")
        fich_man.linci2.Items.Add("Escoja Tipo de Incidencia")
        listinci.linci.SelectedIndex = 0
        fich_man.linci.SelectedIndex = 0
        fich_man.linci2.SelectedIndex = 0


        ' MySqlConnection.Open throws if the connection is already open, so it is closed first;
        ' closing a connection that is already closed has no effect.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        Dim rsreader As IDataReader
        dbcmd.Connection = dbCon
        dbcmd.CommandText = "SELECT * FROM tipos_incidencia"
        dbcmd.CommandType = CommandType.Text

        Try
            rsreader = dbcmd.ExecuteReader()

        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        ' Every row is added to all three lists in the same pass, so a given index names the same
        ' incident type in each list.
        Do While rsreader.Read
            listinci.linci.Items.Add(rsreader("id") & " - " & CStr(rsreader("descripcion")))
            fich_man.linci.Items.Add(rsreader("id") & " - " & CStr(rsreader("descripcion")))
            fich_man.linci2.Items.Add(rsreader("id") & " - " & CStr(rsreader("descripcion")))
        Loop
        rsreader = Nothing
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Clears textcompro and sets the shared field tipo to "Incidencia". It then reads a
    ''' fingerprint with NDSK_GetHuella and passes it to UserIdentify; the read must come first
    ''' because the fingerprint is UserIdentify's only input.
    ''' </summary>
    Sub regincidencia()
        textcompro.Text = ""
        tipo = "Incidencia"
        Dim user As String
        Dim huella As String = ""

        huella = NDSK_GetHuella()

        user = UserIdentify(huella)
    End Sub


    Private Sub llenarusuarios()

        listfich.usuarioslistados.Items.Clear()
        listacc.usuarioslistados.Items.Clear()
        fichemp.usuariosempa.Items.Clear()
        Listadoinci.usuariosempa.Items.Clear()
        fich_man.usuarioslistados.Items.Clear()
        Listado_Eventos_especiales.usuarioslistados.Items.Clear()

        listfich.usuarioslistados.Items.Add("Todos los usuarios")
        listacc.usuarioslistados.Items.Add("Todos los usuarios")
        fichemp.usuariosempa.Items.Add("Seleccionar un usuario")
        Listadoinci.usuariosempa.Items.Add("Seleccionar un usuario")
        fich_man.usuarioslistados.Items.Add("Todos los usuarios")
        Listado_Eventos_especiales.usuarioslistados.Items.Add("Todos los usuarios")
        listfich.usuarioslistados.SelectedIndex = 0
        listacc.usuarioslistados.SelectedIndex = 0
        fichemp.usuariosempa.SelectedIndex = 0
        Listadoinci.usuariosempa.SelectedIndex = 0
        fich_man.usuarioslistados.SelectedIndex = 0
        Listado_Eventos_especiales.usuarioslistados.SelectedIndex = 0

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        Dim rsreader As IDataReader
        dbcmd.Connection = dbCon
        dbcmd.CommandText = "SELECT * FROM usuarios"
        dbcmd.CommandType = CommandType.Text

        Try
            rsreader = dbcmd.ExecuteReader()

        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        ' Each item is "id - nombre apellidos"; for example, id 5 becomes "5 - " followed by the
        ' name, and showgrid4 later cuts it back to "5" at the first space.
        Do While rsreader.Read
            listfich.usuarioslistados.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))
            listacc.usuarioslistados.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))
            fichemp.usuariosempa.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))
            Listadoinci.usuariosempa.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))
            fich_man.usuarioslistados.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))
            Listado_Eventos_especiales.usuarioslistados.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))
        Loop
        rsreader = Nothing
        dbCon.Close()


    End Sub

    ''' <summary>
    ''' Does the same rebuild as llenarusuarios, but keeps only users whose nombre contains que;
    ''' apellidos is not searched.
    ''' </summary>
    Sub llenarusuarios_filtro(ByVal que As String)

        listfich.usuarioslistados.Items.Clear()
        listacc.usuarioslistados.Items.Clear()
        fichemp.usuariosempa.Items.Clear()
        Listadoinci.usuariosempa.Items.Clear()
        fich_man.usuarioslistados.Items.Clear()
        Listado_Eventos_especiales.usuarioslistados.Items.Clear()

        listfich.usuarioslistados.Items.Add("Todos los usuarios")
        listacc.usuarioslistados.Items.Add("Todos los usuarios")
        fichemp.usuariosempa.Items.Add("Seleccionar un usuario")
        Listadoinci.usuariosempa.Items.Add("Seleccionar un usuario")
        fich_man.usuarioslistados.Items.Add("Todos los usuarios")
        Listado_Eventos_especiales.usuarioslistados.Items.Add("Todos los usuarios")
        listfich.usuarioslistados.SelectedIndex = 0
        listacc.usuarioslistados.SelectedIndex = 0
        fichemp.usuariosempa.SelectedIndex = 0
        Listadoinci.usuariosempa.SelectedIndex = 0
        fich_man.usuarioslistados.SelectedIndex = 0
        Listado_Eventos_especiales.usuarioslistados.SelectedIndex = 0

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbcmd As New MySqlCommand
        Dim rsreader As IDataReader
        dbcmd.Connection = dbCon
        dbcmd.CommandText = "SELECT * FROM usuarios where nombre like @que"
        ' The % on both sides lets LIKE match que anywhere in nombre, at the start, middle or end.
        ' Because que is passed as a parameter, quotes in it cannot change the SQL text.
        dbcmd.Parameters.AddWithValue("@que", "%" & que & "%")
        dbcmd.CommandType = CommandType.Text

        Try
            rsreader = dbcmd.ExecuteReader()

        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        Do While rsreader.Read
            listfich.usuarioslistados.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))
            listacc.usuarioslistados.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))
            fichemp.usuariosempa.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))
            Listadoinci.usuariosempa.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))
            fich_man.usuarioslistados.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))
            Listado_Eventos_especiales.usuarioslistados.Items.Add(rsreader("id") & " - " & CStr(rsreader("nombre")) & " " & CStr(rsreader("apellidos")))

        Loop
        rsreader = Nothing
        dbCon.Close()


    End Sub

    ''' <summary>
    ''' Loads the fichajes rows between the two dates on listfich into its DataGrid4, optionally
    ''' limited to the selected user, and then colours each row by its ninth column.
    ''' </summary>
    Public Sub showgrid4()
        Dim caracter As String
        Dim i, tama, longi, a, tamano, filas As Integer
        Dim id_usuario As String
        With listfich

            If Not dbCon Is Nothing Then
                dbCon.Close()

            End If
            dbCon.Open()
            Dim dbcmd As New MySqlCommand
            dbcmd.Connection = dbCon


            ' The item text has the form "id - nombre apellidos", so the id is the text before the
            ' first space. For example, "17 - Ana Ruiz" gives id_usuario = "17".
            longi = Len(.usuarioslistados.SelectedItem.ToString)

            For i = 1 To longi
                caracter = Mid(.usuarioslistados.SelectedItem.ToString, i, 1)
                If caracter = " " Then
                    a = i - 1
                    id_usuario = Mid(.usuarioslistados.SelectedItem.ToString, 1, a)
                    Exit For
                End If
            Next
            ' BETWEEN includes both ends, so rows dated exactly fechalistados1 or fechalistados2
            ' are returned; both bounds are passed as the controls' text.
            If .usuarioslistados.SelectedIndex = 0 Then
                dbcmd.CommandText = "SELECT * FROM fichajes where fecha between @fecha1 And @fecha2"
            Else
                dbcmd.CommandText = "SELECT * FROM fichajes where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2)"
                dbcmd.Parameters.AddWithValue("@codusuario", id_usuario)
            End If
            dbcmd.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
            dbcmd.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)

            dbcmd.CommandType = CommandType.Text

            dbcmd.Connection = dbCon
            Dim sda As New MySqlDataAdapter(dbcmd)
            Dim dbDataSet As New DataSet()

            ' dbCon is already open here, and a data adapter leaves an already open connection
            ' open after Fill, so the second command below can still use it.
            sda.Fill(dbDataSet)
            .DataGrid4.DataSource = dbDataSet.Tables(0).DefaultView
            tama = .DataGrid4.RowCount - 1

            ' Each row gets an explicit colour: red when the cell at index 8 reads "M", black
            ' otherwise.
            For i = 0 To tama
                Select Case .DataGrid4.Rows(i).Cells(8).Value.ToString
                    Case "M"
                        .DataGrid4.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    Case Else
                        .DataGrid4.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                End Select
            Next

            filas = .DataGrid4.RowCount

            If tamano Mod 2 = 0 Then
                tamano = CInt(filas / 2)
            Else
                tamano = CInt((filas + 1) / 2)
            End If

            ' Builds a second command with the same user and date filter. A new command is needed
            ' because parameters belong to the command that added them. For a single user it
            ' selects only usuario, fecha, hora and ES.
            Dim dbcmd1 As New MySqlCommand()
            dbcmd1.Connection = dbCon
            If .usuarioslistados.SelectedIndex = 0 Then
                dbcmd1.CommandText = "SELECT * FROM fichajes where fecha between @fecha1 And @fecha2"
            Else
                dbcmd1.CommandText = "SELECT usuario,fecha,hora,ES FROM fichajes where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2)"
                dbcmd1.Parameters.AddWithValue("@codusuario", id_usuario)
            End If
            dbcmd1.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
            dbcmd1.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)

            dbcmd1.CommandType = CommandType.Text
            Dim rsreader As IDataReader
            Try
                rsreader = dbcmd1.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & Err.Description, "0")
                Exit Sub
            End Try
            dbCon.Close()

        End With
    End Sub


    ''' <summary>
    ''' Follows the same steps as showgrid4, but for eventos_Especiales on
    ''' Listado_Eventos_especiales, and without row colouring.
    ''' </summary>
    Public Sub showgrid_list_Eventos_Esp()
        Dim caracter As String

        Dim i, longi As Integer
        Dim id_usuario As String
        With Listado_Eventos_especiales


            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim dbcmd As New MySqlCommand
            dbcmd.Connection = dbCon


            ' The user id is cut from the selected item at its first space, in the same way as in
            ' showgrid4.
            longi = Len(.usuarioslistados.SelectedItem.ToString)

            For i = 1 To longi
                caracter = Mid(.usuarioslistados.SelectedItem.ToString, i, 1)
                If caracter = " " Then
                    Dim a As Integer
                    a = i - 1
                    id_usuario = Mid(.usuarioslistados.SelectedItem.ToString, 1, a)
                    Exit For
                End If
            Next
            ' With index 0 the date range is tested on the lafecha column; with a user selected it
            ' is tested on fecha.
            If .usuarioslistados.SelectedIndex = 0 Then
                dbcmd.CommandText = "SELECT * FROM eventos_Especiales where lafecha between @fecha1 And @fecha2"
            Else
                dbcmd.CommandText = "SELECT * from eventos_Especiales where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2)"
                dbcmd.Parameters.AddWithValue("@codusuario", id_usuario)
            End If
            dbcmd.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
            dbcmd.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)

            dbcmd.CommandType = CommandType.Text

            dbcmd.Connection = dbCon
            Dim sda As New MySqlDataAdapter(dbcmd)
            Dim dbDataSet As New DataSet()

            sda.Fill(dbDataSet)
            ' The grid shows whatever columns eventos_Especiales has, since both branches select
            ' every column.
            .DataGrid4.DataSource = dbDataSet.Tables(0).DefaultView


            Dim dbcmd1 As New MySqlCommand()
            dbcmd1.Connection = dbCon
            If .usuarioslistados.SelectedIndex = 0 Then
                dbcmd1.CommandText = "SELECT * from eventos_Especiales where fecha between @fecha1 And @fecha2"
            Else
                dbcmd1.CommandText = "SELECT *  from eventos_Especiales where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2)"
                dbcmd1.Parameters.AddWithValue("@codusuario", id_usuario)
            End If
            dbcmd1.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
            dbcmd1.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)

            dbcmd1.CommandType = CommandType.Text
            Dim rsreader As IDataReader


            Try
                rsreader = dbcmd1.ExecuteReader()

            Catch ex As Exception
                insertar_notificacion("Error " & Err.Description, "0")
                Exit Sub
            End Try
            dbCon.Close()

        End With
    End Sub

    ''' <summary>
    ''' Lists the codigos_de_Acceso_temporales rows whose fecha falls between the form's two dates
    ''' in its DataGrid4. There is no user filter, so the form needs no prompt index.
    ''' </summary>
    Public Sub showgrid_list_codigos_Acceso_temporal()
        With Listado_de_codigos_De_acceso_temporal
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim dbcmd As New MySqlCommand
            dbcmd.Connection = dbCon

            dbcmd.CommandText = "SELECT * FROM codigos_de_Acceso_temporales where fecha between @fecha1 And @fecha2"
            ' Both bounds are passed as parameters and BETWEEN includes both ends, so codes dated
            ' on either bound appear.
            dbcmd.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
            dbcmd.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)

            dbcmd.CommandType = CommandType.Text

            dbcmd.Connection = dbCon
            Dim sda As New MySqlDataAdapter(dbcmd)
            Dim dbDataSet As New DataSet()

            sda.Fill(dbDataSet)
            .DataGrid4.DataSource = dbDataSet.Tables(0).DefaultView


            dbCon.Close()

        End With
    End Sub

End Class
