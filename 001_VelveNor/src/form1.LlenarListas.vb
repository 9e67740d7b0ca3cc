' Fills combo boxes and text fields on the application's other forms from MySQL tables, all
' through the shared connection dbCon. Each fill method follows one pattern: it clears its target
' lists, adds a placeholder at index 0 and selects it, then closes dbCon if it is assigned,
' reopens it, runs one SELECT, adds an item per row and closes the connection. Row items therefore
' start at index 1 in every list. A failed query is reported through insertar_notificacion and the
' method exits, leaving only the placeholder and leaving dbCon open. Because every method closes
' the shared connection before using it, calls must not overlap with other readers on dbCon.
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Web
Imports System.Management

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up an article by barcode and copies its prices, name and VAT choice into the
    ''' alta_Oferta form, then selects the matching entry in its article list.
    ''' </summary>
    Sub llenar_dar_art_oferta_cb(ByVal cb As String)
        ' Both cost fields are reset first, so an unknown barcode leaves them at "0"; the other
        ' fields keep whatever they held before.
        alta_Oferta.pc1.Text = "0"
        alta_Oferta.pco1.Text = "0"
        ' Closing first means a connection left open by an earlier failed fill, which exits before
        ' its Close, does not make Open throw.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim dataReader As IDataReader
        Dim command As MySqlCommand
        Dim articulo As String = ""
        command = New MySqlCommand()
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM Articulos where codigo_de_barras = @cb;"
        ' The barcode goes in as a parameter, so its text is never spliced into the SQL.
        command.Parameters.AddWithValue("@cb", cb)
        command.CommandType = CommandType.Text
        Try
            dataReader = command.ExecuteReader()
        Catch oExcept As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        ' If several rows share the barcode, each one overwrites the fields and the last row wins.
        While dataReader.Read()
            Try
                Try
                    ' The stored VAT value is used directly as the list position; a value outside
                    ' the list's range is swallowed here and the remaining fields are still
                    ' filled.
                    alta_Oferta.iva.SelectedIndex = Val(dataReader("iva"))
                Catch ex As Exception
                End Try
                ' The same sale price fills both ps1 and pso1, and the same cost fills pc1 and
                ' pco1. The outer Try ends the row at the first failed assignment, for example a
                ' null column, leaving the later fields unchanged.
                alta_Oferta.ps1.Text = dataReader("ps1")
                alta_Oferta.pso1.Text = dataReader("ps1")
                alta_Oferta.pc1.Text = dataReader("pc1")
                alta_Oferta.pco1.Text = dataReader("pc1")
                alta_Oferta.nom_art.Text = dataReader("descripcion")
                ' Built in the same "id - descripcion" shape as the list items, e.g. id 15 with
                ' description "Agua" gives "15 - Agua", so setting ComboBox1.Text can match an
                ' item.
                articulo = dataReader("id") & " - " & CStr(dataReader("descripcion"))
            Catch oEx As Exception
            End Try
        End While
        dataReader = Nothing
        dbCon.Close()
        ' Set once the reader is closed: choosing the article in the list fills the form again
        ' through ComboBox1_SelectedIndexChanged, which reopens dbCon.
        If articulo <> "" Then alta_Oferta.ComboBox1.Text = articulo
    End Sub

    ''' <summary>
    ''' Loads every local into seven combo boxes on six forms, using only the description text with
    ''' no id.
    ''' </summary>
    Private Sub llenarlocales()
        tpvs.depsec.Items.Clear()
        tpvs.depsecn.Items.Clear()
        selectpv.depsec.Items.Clear()
        listtick.ComboBox1.Items.Clear()
        listarqueos.ComboBox1.Items.Clear()
        list_fact.ComboBox1.Items.Clear()
        art_vend.ComboBox1.Items.Clear()
        tpvs.depsec.Items.Add("Escoja Local")
        tpvs.depsecn.Items.Add("Escoja Local")
        selectpv.depsec.Items.Add("Escoja Local")
        listtick.ComboBox1.Items.Add("Todos los Locales")
        listarqueos.ComboBox1.Items.Add("Todos los Locales")
        list_fact.ComboBox1.Items.Add("Todos los Locales")
        art_vend.ComboBox1.Items.Add("Todos los Locales")
        ' The placeholder is selected before the query, so the lists still show it if the query
        ' fails.
        tpvs.depsec.SelectedIndex = 0
        tpvs.depsecn.SelectedIndex = 0
        selectpv.depsec.SelectedIndex = 0
        listtick.ComboBox1.SelectedIndex = 0
        listarqueos.ComboBox1.SelectedIndex = 0
        list_fact.ComboBox1.SelectedIndex = 0
        art_vend.ComboBox1.SelectedIndex = 0
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dataReader As IDataReader
        Dim command As MySqlCommand
        command = New MySqlCommand()
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM locales"
        command.CommandType = CommandType.Text
        Try
            dataReader = command.ExecuteReader()
        Catch oExcept As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try


        While dataReader.Read()
            tpvs.depsec.Items.Add(dataReader("descripcion"))
            tpvs.depsecn.Items.Add(dataReader("descripcion"))
            selectpv.depsec.Items.Add(dataReader("descripcion"))
            listtick.ComboBox1.Items.Add(dataReader("descripcion"))
            listarqueos.ComboBox1.Items.Add(dataReader("descripcion"))
            list_fact.ComboBox1.Items.Add(dataReader("descripcion"))
            art_vend.ComboBox1.Items.Add(dataReader("descripcion"))
        End While
        dataReader = Nothing
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Same locales query as llenarlocales, but fills only the listusu filter list, whose index 0
    ''' means all locals.
    ''' </summary>
    Sub llenarlocales_usu()
        listusu.local.Items.Clear()
        listusu.local.Items.Add("Todos los Locales")
        listusu.local.SelectedIndex = 0
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim dataReader As IDataReader
        Dim command As MySqlCommand
        command = New MySqlCommand()
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM locales"
        command.CommandType = CommandType.Text
        Try
            dataReader = command.ExecuteReader()
        Catch oExcept As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        While dataReader.Read()
            listusu.local.Items.Add(dataReader("descripcion"))
        End While
        dataReader = Nothing
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Lists the networked PCs for enviar_a_pc as "id - descripcion IP_HOSTNAME"; e.g. id 3,
    ''' description "Barra", host "caja2" gives "3 - Barra caja2".
    ''' </summary>
    Sub llenar_PC_en_RED_combo()
        enviar_a_pc.PCred.Items.Clear()
        enviar_a_pc.PCred.Items.Add("Seleccionar PC")
        enviar_a_pc.PCred.SelectedIndex = 0
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim dataReader As IDataReader
        Dim command As MySqlCommand
        command = New MySqlCommand()
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM PCRED"
        command.CommandType = CommandType.Text
        Try
            dataReader = command.ExecuteReader()
        Catch oExcept As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        While dataReader.Read()
            enviar_a_pc.PCred.Items.Add(dataReader("id") & " - " & dataReader("descripcion") & " " & dataReader("IP_HOSTNAME"))
        End While
        dataReader = Nothing
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Loads machine types as "id - descripcion" into five lists on four forms.
    ''' Reservas_maquinas.ComboBox1 and ComboBox2 are also filled by llenar_tipos_maquinas with
    ''' different placeholders, so whichever runs last decides their first item.
    ''' </summary>
    Sub llenar_tipos_de_maquinas()
        Maquinas.depsec.Items.Clear()
        Alta_maquina.depsec.Items.Clear()
        Modificar_maquina.depsec.Items.Clear()
        Reservas_maquinas.ComboBox2.Items.Clear()
        Reservas_maquinas.ComboBox1.Items.Clear()
        Maquinas.depsec.Items.Add("Seleccione Tipo de Maquina")
        Alta_maquina.depsec.Items.Add("Seleccione Tipo de Maquina")
        Modificar_maquina.depsec.Items.Add("Seleccione Tipo de Maquina")
        Reservas_maquinas.ComboBox2.Items.Add("Seleccione Tipo de Maquina")
        Reservas_maquinas.ComboBox1.Items.Add("Seleccione Tipo de Maquina")
        Maquinas.depsec.SelectedIndex = 0
        Alta_maquina.depsec.SelectedIndex = 0
        Modificar_maquina.depsec.SelectedIndex = 0
        Reservas_maquinas.ComboBox2.SelectedIndex = 0
        Reservas_maquinas.ComboBox1.SelectedIndex = 0
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dataReader As IDataReader
        Dim command As MySqlCommand
        command = New MySqlCommand()
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM tipos_de_maquinas"
        command.CommandType = CommandType.Text
        Try
            dataReader = command.ExecuteReader()
        Catch oExcept As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        While dataReader.Read()
            Maquinas.depsec.Items.Add(dataReader("id") & " - " & CStr(dataReader("descripcion")))
            Alta_maquina.depsec.Items.Add(dataReader("id") & " - " & CStr(dataReader("descripcion")))
            Modificar_maquina.depsec.Items.Add(dataReader("id") & " - " & CStr(dataReader("descripcion")))
            Reservas_maquinas.ComboBox2.Items.Add(dataReader("id") & " - " & CStr(dataReader("descripcion")))
            Reservas_maquinas.ComboBox1.Items.Add(dataReader("id") & " - " & CStr(dataReader("descripcion")))
        End While
        dataReader = Nothing
        dbCon.Close()
        ' Index 1 is the first real type; when the table has no rows only the placeholder exists,
        ' and the out-of-range error is swallowed so the placeholder stays selected.
        Try
            Maquinas.depsec.SelectedIndex = 1
        Catch ex As Exception
        End Try
    End Sub

    Sub llenarcomedores()
        salas.depsec.Items.Clear()
        salas.depsecn.Items.Clear()
        tpv_salas.ComboBox1.Items.Clear()
        reservas.ComboBox1.Items.Clear()
        reservas.ComboBox2.Items.Clear()
        reservas.ComboBox4.Items.Clear()
        salas.depsec.Items.Add("Seleccione Pabellon")
        salas.depsecn.Items.Add("Seleccione Pabellon")
        tpv_salas.ComboBox1.Items.Add("Seleccione Pabellon")
        reservas.ComboBox1.Items.Add("Todos los Pabellon")
        reservas.ComboBox2.Items.Add("Seleccione Pabellon")
        reservas.ComboBox4.Items.Add("Seleccione Pabellon")
        salas.depsec.SelectedIndex = 0
        tpv_salas.ComboBox1.SelectedIndex = 0
        reservas.ComboBox1.SelectedIndex = 0
        reservas.ComboBox2.SelectedIndex = 0
        reservas.ComboBox4.SelectedIndex = 0

        ' Same close-then-open step as the other fill methods; dbCon must already be assigned here
        ' because Open is called on it unconditionally.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dataReader As IDataReader
        Dim command As MySqlCommand
        command = New MySqlCommand()
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM comedores"
        command.CommandType = CommandType.Text
        Try
            dataReader = command.ExecuteReader()
        Catch oExcept As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        While dataReader.Read()
            salas.depsec.Items.Add(dataReader("descripcion"))
            salas.depsecn.Items.Add(dataReader("descripcion"))
            tpv_salas.ComboBox1.Items.Add(dataReader("descripcion"))
            reservas.ComboBox1.Items.Add(dataReader("descripcion"))
            reservas.ComboBox2.Items.Add(dataReader("descripcion"))
            reservas.ComboBox4.Items.Add(dataReader("descripcion"))
        End While
        dataReader = Nothing
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Refills only the two Reservas_maquinas type lists. ComboBox1 starts with an all-types entry
    ''' for filtering, and ComboBox2 starts with "0 - Seleccione tipo".
    ''' </summary>
    Sub llenar_tipos_maquinas()
        Reservas_maquinas.ComboBox1.Items.Clear()
        Reservas_maquinas.ComboBox2.Items.Clear()
        Reservas_maquinas.ComboBox1.Items.Add("Todas los Tipos")
        ' This placeholder has the same "id - text" shape as the rows, with id 0, so ComboBox2
        ' items all share one format.
        Reservas_maquinas.ComboBox2.Items.Add("0 - Seleccione tipo")
        Reservas_maquinas.ComboBox1.SelectedIndex = 0
        Reservas_maquinas.ComboBox2.SelectedIndex = 0
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dataReader As IDataReader
        Dim command As MySqlCommand
        command = New MySqlCommand()
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM tipos_De_maquinas"
        command.CommandType = CommandType.Text
        Try
            dataReader = command.ExecuteReader()
        Catch oExcept As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        While dataReader.Read()
            Reservas_maquinas.ComboBox1.Items.Add(dataReader("Id") & " - " & CStr(dataReader("descripcion")))
            Reservas_maquinas.ComboBox2.Items.Add(dataReader("Id") & " - " & CStr(dataReader("descripcion")))
        End While
        dataReader = Nothing
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Lists the machines of one type for Reservas_maquinas.ComboBox3; tipo is compared against the
    ''' tipo_maquina column through a parameter.
    ''' </summary>
    Sub llenar_maquinas(ByVal tipo As String)
        Reservas_maquinas.ComboBox3.Items.Clear()
        Reservas_maquinas.ComboBox3.Items.Add("Seleccione Maquina")
        Reservas_maquinas.ComboBox3.SelectedIndex = 0
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dataReader As IDataReader
        Dim command As MySqlCommand
        command = New MySqlCommand()
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM maquinas where tipo_maquina = @tipo"
        command.Parameters.AddWithValue("@tipo", tipo)
        command.CommandType = CommandType.Text
        Try
            dataReader = command.ExecuteReader()
        Catch oExcept As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        While dataReader.Read()
            ' Format is "id | Nº: number - descripcion"; e.g. id 7, machine number 2 and
            ' description "Tenis" give "7 | Nº: 2 - Tenis".
            Reservas_maquinas.ComboBox3.Items.Add(dataReader("Id") & " | Nº: " & dataReader("n_maquina") & " - " & CStr(dataReader("descripcion")))
        End While
        dataReader = Nothing
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Loads client types by description into the Tcli lists of altausuario, listusu and
    ''' moddatoclitpv.
    ''' </summary>
    Sub llenartipo_cliente()
        altausuario.Tcli.Items.Clear()
        listusu.Tcli.Items.Clear()
        moddatoclitpv.Tcli.Items.Clear()
        altausuario.Tcli.Items.Add("Escoja Tipo de Cliente")
        listusu.Tcli.Items.Add("Escoja Tipo de Cliente")
        moddatoclitpv.Tcli.Items.Add("Escoja Tipo de Cliente")
        altausuario.Tcli.SelectedIndex = 0
        listusu.Tcli.SelectedIndex = 0
        moddatoclitpv.Tcli.SelectedIndex = 0

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dataReader As IDataReader
        Dim command As MySqlCommand
        command = New MySqlCommand()
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM Tipo_cliente"
        command.CommandType = CommandType.Text
        Try
            dataReader = command.ExecuteReader()
        Catch oExcept As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        While dataReader.Read()
            altausuario.Tcli.Items.Add(dataReader("descripcion"))
            listusu.Tcli.Items.Add(dataReader("descripcion"))
            moddatoclitpv.Tcli.Items.Add(dataReader("descripcion"))
            ' Runs once per row but always sets the same index, so altausuario ends on the first
            ' real type whenever at least one row exists; with no rows it stays on the
            ' placeholder.
            altausuario.Tcli.SelectedIndex = 1
        End While
        ' The other two Tcli lists are left on their placeholder, unlike altausuario.
        dataReader = Nothing
        dbCon.Close()
    End Sub

End Class
