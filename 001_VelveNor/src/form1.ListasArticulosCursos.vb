' Fills list controls on several other forms from MySQL lookup tables and reads single status
' values by id. Every method follows one pattern: close the shared connection if it exists, open
' it, run one SELECT through a MySqlDataReader, turn each row into an "id - descripcion" entry or
' keep one column, close the connection, then set the selection. The connection fields dbCon and
' dbCon2 are shared state: each method closes and reopens one of them itself, so one method must
' finish before another uses the same connection. The kiosk and code methods fetch at most five
' rows starting from a given id. They also write the id of the last row read into a label, which
' the calling form can use as the next starting point.
Imports NITGEN.SDK.NBioBSP
Imports MySql.Data.MySqlClient
Imports System.Web


Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds 18 combo boxes on datosarttemp (ComboBox2 to ComboBox11 and ComboBox13 to
    ''' ComboBox20) so that each offers the same full list of rows from the ingredientes table.
    ''' </summary>
    Sub llenaringtpvdatart()
        datosarttemp.ComboBox2.Items.Clear()
        datosarttemp.ComboBox3.Items.Clear()
        datosarttemp.ComboBox4.Items.Clear()
        datosarttemp.ComboBox5.Items.Clear()
        datosarttemp.ComboBox6.Items.Clear()
        datosarttemp.ComboBox7.Items.Clear()
        datosarttemp.ComboBox8.Items.Clear()
        datosarttemp.ComboBox9.Items.Clear()
        datosarttemp.ComboBox10.Items.Clear()
        datosarttemp.ComboBox11.Items.Clear()
        datosarttemp.ComboBox13.Items.Clear()
        datosarttemp.ComboBox14.Items.Clear()
        datosarttemp.ComboBox15.Items.Clear()
        datosarttemp.ComboBox16.Items.Clear()
        datosarttemp.ComboBox17.Items.Clear()
        datosarttemp.ComboBox18.Items.Clear()
        datosarttemp.ComboBox19.Items.Clear()
        datosarttemp.ComboBox20.Items.Clear()

        ' The blank entry becomes index 0 in every box. The list then always has at least one
        ' item, even when the table is empty, so setting SelectedIndex to 0 at the end cannot go
        ' out of range.
        datosarttemp.ComboBox2.Items.Add("")
        datosarttemp.ComboBox3.Items.Add("")
        datosarttemp.ComboBox4.Items.Add("")
        datosarttemp.ComboBox5.Items.Add("")
        datosarttemp.ComboBox6.Items.Add("")
        datosarttemp.ComboBox7.Items.Add("")
        datosarttemp.ComboBox8.Items.Add("")
        datosarttemp.ComboBox9.Items.Add("")
        datosarttemp.ComboBox10.Items.Add("")
        datosarttemp.ComboBox11.Items.Add("")

        datosarttemp.ComboBox13.Items.Add("")
        datosarttemp.ComboBox14.Items.Add("")
        datosarttemp.ComboBox15.Items.Add("")
        datosarttemp.ComboBox16.Items.Add("")
        datosarttemp.ComboBox17.Items.Add("")
        datosarttemp.ComboBox18.Items.Add("")
        datosarttemp.ComboBox19.Items.Add("")
        datosarttemp.ComboBox20.Items.Add("")


        ' Closing first resets a connection that another method may have left open, because Open
        ' on an already open connection throws. The Nothing check only guards the Close. If dbCon
        ' is Nothing, Open on the next line still fails.
        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM ingredientes"

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        ' While this reader is open, the connection cannot run another command. The connection is
        ' therefore only closed after the loop has consumed every row.
        sonido = mysqlcmd.ExecuteReader

        While sonido.Read

            ' Each row is added to all 18 boxes in the same pass, so every box lists the rows in
            ' the same order. For example, id 7 with description "Harina" becomes the entry "7 -
            ' Harina".
            datosarttemp.ComboBox2.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox3.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox4.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox5.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox6.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox7.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox8.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox9.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox10.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox11.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))

            datosarttemp.ComboBox13.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox14.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox15.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox16.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox17.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox18.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox19.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            datosarttemp.ComboBox20.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))

        End While

        dbCon.Close()

        ' Index 0 is the blank entry added above, so every box starts with no ingredient chosen.
        datosarttemp.ComboBox2.SelectedIndex = 0
        datosarttemp.ComboBox3.SelectedIndex = 0
        datosarttemp.ComboBox4.SelectedIndex = 0
        datosarttemp.ComboBox5.SelectedIndex = 0
        datosarttemp.ComboBox6.SelectedIndex = 0
        datosarttemp.ComboBox7.SelectedIndex = 0
        datosarttemp.ComboBox8.SelectedIndex = 0
        datosarttemp.ComboBox9.SelectedIndex = 0
        datosarttemp.ComboBox10.SelectedIndex = 0
        datosarttemp.ComboBox11.SelectedIndex = 0
        datosarttemp.ComboBox13.SelectedIndex = 0
        datosarttemp.ComboBox14.SelectedIndex = 0
        datosarttemp.ComboBox15.SelectedIndex = 0
        datosarttemp.ComboBox16.SelectedIndex = 0
        datosarttemp.ComboBox17.SelectedIndex = 0
        datosarttemp.ComboBox18.SelectedIndex = 0
        datosarttemp.ComboBox19.SelectedIndex = 0
        datosarttemp.ComboBox20.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Same pattern for the ten family combo boxes fam1 to fam10 on altaarticulo, filled from the
    ''' familias table. Each box gets a blank first entry that is selected at the end.
    ''' </summary>
    Sub llenarfamart()
        altaarticulo.fam1.Items.Clear()
        altaarticulo.fam1.Items.Add("")

        altaarticulo.fam2.Items.Clear()
        altaarticulo.fam2.Items.Add("")

        altaarticulo.fam3.Items.Clear()
        altaarticulo.fam3.Items.Add("")

        altaarticulo.fam4.Items.Clear()
        altaarticulo.fam4.Items.Add("")

        altaarticulo.fam5.Items.Clear()
        altaarticulo.fam5.Items.Add("")

        altaarticulo.fam6.Items.Clear()
        altaarticulo.fam6.Items.Add("")


        altaarticulo.fam7.Items.Clear()
        altaarticulo.fam7.Items.Add("")

        altaarticulo.fam8.Items.Clear()
        altaarticulo.fam8.Items.Add("")

        altaarticulo.fam9.Items.Clear()
        altaarticulo.fam9.Items.Add("")

        altaarticulo.fam10.Items.Clear()
        altaarticulo.fam10.Items.Add("")


        ' Close before Open so that an already open connection does not make Open throw.
        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM familias"

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        sonido = mysqlcmd.ExecuteReader

        While sonido.Read

            altaarticulo.fam1.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            altaarticulo.fam2.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            altaarticulo.fam3.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            altaarticulo.fam4.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            altaarticulo.fam5.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            altaarticulo.fam6.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            altaarticulo.fam7.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            altaarticulo.fam8.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            altaarticulo.fam9.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            altaarticulo.fam10.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))



        End While

        dbCon.Close()


        ' Index 0 is the blank entry in each box, so no family starts selected.
        altaarticulo.fam1.SelectedIndex = 0

        altaarticulo.fam2.SelectedIndex = 0

        altaarticulo.fam3.SelectedIndex = 0

        altaarticulo.fam4.SelectedIndex = 0

        altaarticulo.fam5.SelectedIndex = 0

        altaarticulo.fam6.SelectedIndex = 0

        altaarticulo.fam7.SelectedIndex = 0

        altaarticulo.fam8.SelectedIndex = 0

        altaarticulo.fam9.SelectedIndex = 0

        altaarticulo.fam10.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Fills the single family combo box on alta_Oferta. Index 0 holds a prompt text instead of a
    ''' blank, so real families start at index 1 and selecting 0 shows the prompt.
    ''' </summary>
    Sub llenarfamaOfertasw()
        alta_Oferta.ComboBox2.Items.Clear()
        alta_Oferta.ComboBox2.Items.Add("Seleccione una Familia")

        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM familias"

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read

            alta_Oferta.ComboBox2.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))

        End While

        dbCon.Close()


        alta_Oferta.ComboBox2.SelectedIndex = 0


    End Sub


    ''' <summary>
    ''' Fills the CURSO combo box on Apuntase_a_curso from tipos_de_cursos. The prompt text sits at
    ''' index 0 and is selected at the end.
    ''' </summary>
    Sub llenartipos_cursos_auntarse()
        Apuntase_a_curso.CURSO.Items.Clear()
        Apuntase_a_curso.CURSO.Items.Add("Seleccione un Tipo Curso")

        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM tipos_de_cursos"

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read
            Apuntase_a_curso.CURSO.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
        End While

        dbCon.Close()


        Apuntase_a_curso.CURSO.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Same as the method above, but the combo box belongs to the Apuntar_usuario_acurso form.
    ''' </summary>
    Sub llenartipos_cursos_auntarse_usuario()
        Apuntar_usuario_acurso.CURSO.Items.Clear()
        Apuntar_usuario_acurso.CURSO.Items.Add("Seleccione un Tipo Curso")

        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM tipos_de_cursos"

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read
            Apuntar_usuario_acurso.CURSO.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
        End While

        dbCon.Close()


        Apuntar_usuario_acurso.CURSO.SelectedIndex = 0


    End Sub


    ''' <summary>
    ''' Shows one page of course types on Kiosko_pagar_Cuota: at most five rows whose id is at or
    ''' above id_desde. The id is passed as a string and bound as a parameter, not spliced into the
    ''' SQL text.
    ''' </summary>
    Sub llenartipos_cursos_auntarse_kiosko(ByVal id_desde As String)
        Kiosko_pagar_Cuota.ListBox1.Items.Clear()

        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM tipos_de_cursos where id >= @id_desde limit 5;"
        mysqlcmd.Parameters.AddWithValue("@id_desde", id_desde)

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read
            Kiosko_pagar_Cuota.ListBox1.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            ' This runs for every row, so the label ends up holding the id of the last row the
            ' reader returned. For example, rows 3, 4, 5, 6, 7 leave "7". If no row matches, the
            ' label keeps its previous text.
            Kiosko_pagar_Cuota.Label2.Text = sonido.Item("id")
        End While

        dbCon.Close()


        ' No placeholder entry is added here, so the list is empty when the query returns no rows.
        ' Setting index 0 then throws, and the empty Catch ignores it, leaving the list with no
        ' selection.
        Try
            Kiosko_pagar_Cuota.ListBox1.SelectedIndex = 0
        Catch : End Try


    End Sub


    ''' <summary>
    ''' Same paging pattern for machine types on kiosko_reserva_maquina, but it uses the second
    ''' connection dbCon2. Work on dbCon is therefore unaffected by this open and close.
    ''' </summary>
    Sub llenartipos_maquinas_reservar_kiosko(ByVal id_desde As String)
        kiosko_reserva_maquina.ListBox1.Items.Clear()

        If Not dbCon2 Is Nothing Then dbCon2.Close()

        dbCon2.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon2
        mysqlcmd.CommandText = "SELECT * FROM tipos_de_maquinas where id >= @id_desde limit 5;"
        mysqlcmd.Parameters.AddWithValue("@id_desde", id_desde)

        mysqlcmd.CommandType = CommandType.Text

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read
            kiosko_reserva_maquina.ListBox1.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            ' After the loop, Label2 holds the id of the last machine type read, or its old text
            ' if no row matched.
            kiosko_reserva_maquina.Label2.Text = sonido.Item("id")
        End While

        dbCon2.Close()


        ' This guards the empty page case, where index 0 does not exist.
        Try
            kiosko_reserva_maquina.ListBox1.SelectedIndex = 0
        Catch : End Try


    End Sub

    ''' <summary>
    ''' Returns the reservation length column of the machine type with the given id. The function
    ''' name serves as the result variable. It stays Nothing when no row matches, and the last row
    ''' wins if several match. The column value is converted implicitly to String on assignment.
    ''' </summary>
    Function minutos_tipos_maquinas_reservar_kiosko(ByVal id As String) As String

        ' This uses dbCon2, the same connection as the machine type list, so the two calls must
        ' not overlap.
        If Not dbCon2 Is Nothing Then dbCon2.Close()

        dbCon2.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon2
        mysqlcmd.CommandText = "SELECT * FROM tipos_de_maquinas where id = @id;"
        mysqlcmd.Parameters.AddWithValue("@id", id)

        mysqlcmd.CommandType = CommandType.Text

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read
            minutos_tipos_maquinas_reservar_kiosko = sonido.Item("minutos_duracion_reserva")
        End While

        dbCon2.Close()

        Return minutos_tipos_maquinas_reservar_kiosko

    End Function

    ''' <summary>
    ''' Lists up to five machines of one type whose id is at or above id_desde. Both filters are
    ''' bound parameters.
    ''' </summary>
    Sub llenar_maquinas_reservar_kiosko(ByVal id_desde As String, ByVal tipo_maqui As String)
        kiosko_reserva_maquina.ListBox2.Items.Clear()

        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM maquinas where (id >= @id_desde) and (tipo_maquina = @tipo_maqui) limit 5;"
        mysqlcmd.Parameters.AddWithValue("@id_desde", id_desde)
        mysqlcmd.Parameters.AddWithValue("@tipo_maqui", tipo_maqui)

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read
            ' The entry shows N_maquina, while the label on the next line records the row's id.
            ' The visible number and the paging position come from different columns.
            kiosko_reserva_maquina.ListBox2.Items.Add(sonido.Item("N_maquina") & " - " & sonido.Item("descripcion"))
            ' Ends as the id of the last machine read, for use as the next page's starting point.
            ' It is left unchanged when no machine matches.
            kiosko_reserva_maquina.n_pag_maquina.Text = sonido.Item("id")
        End While

        dbCon.Close()


        ' The list is empty when no machine matches, and the exception from selecting index 0 is
        ' swallowed.
        Try
            kiosko_reserva_maquina.ListBox2.SelectedIndex = 0
        Catch : End Try


    End Sub


    ''' <summary>
    ''' Pages through temporary access code types for Crear_codigos_de_acceso_temporal. Up to five
    ''' rows are fetched from id_desde on, and the last id read goes into Label6.
    ''' </summary>
    Sub llenartipos_tipos_codigos(ByVal id_desde As String)
        Crear_codigos_de_acceso_temporal.ListBox1.Items.Clear()

        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM Tipos_Codigos_de_Acceso_Temporales where id >= @id_desde limit 5;"
        mysqlcmd.Parameters.AddWithValue("@id_desde", id_desde)

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read
            Crear_codigos_de_acceso_temporal.ListBox1.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            Crear_codigos_de_acceso_temporal.Label6.Text = sonido.Item("id")
        End While

        dbCon.Close()


        ' An empty result makes index 0 invalid, and the resulting exception is ignored here.
        Try
            Crear_codigos_de_acceso_temporal.ListBox1.SelectedIndex = 0
        Catch : End Try


    End Sub
    ''' <summary>
    ''' Runs the same query as the method above, but fills the kiosk form
    ''' Kiosko_Comprar_Codigo_Acceso_Temporal and puts the last id read into its Label2.
    ''' </summary>
    Sub llenartipos_tipos_codigos_kiosko(ByVal id_desde As String)
        Kiosko_Comprar_Codigo_Acceso_Temporal.ListBox1.Items.Clear()

        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM Tipos_Codigos_de_Acceso_Temporales where id >= @id_desde limit 5;"
        mysqlcmd.Parameters.AddWithValue("@id_desde", id_desde)

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read
            Kiosko_Comprar_Codigo_Acceso_Temporal.ListBox1.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))
            Kiosko_Comprar_Codigo_Acceso_Temporal.Label2.Text = sonido.Item("id")
        End While

        dbCon.Close()


        ' An empty page leaves the list with no selection instead of failing.
        Try
            Kiosko_Comprar_Codigo_Acceso_Temporal.ListBox1.SelectedIndex = 0
        Catch : End Try


    End Sub


    ''' <summary>
    ''' Returns the pagado column of the web course payment row with this id. The result is Nothing
    ''' when no row has that id, so callers see no value rather than an error.
    ''' </summary>
    Function estado_cursos_pago_web(ByVal id_desde As String) As String
        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM Cursos_a_pagar_por_webs where id = @id_desde"
        mysqlcmd.Parameters.AddWithValue("@id_desde", id_desde)

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read
            ' If several rows share the id, each one overwrites the result and the last row read
            ' wins.
            estado_cursos_pago_web = sonido.Item("pagado")
        End While

        dbCon.Close()

        Return estado_cursos_pago_web

    End Function

    ''' <summary>
    ''' Same lookup as estado_cursos_pago_web, but against the web payment table for temporary
    ''' access codes, and it also returns Nothing when the id is absent.
    ''' </summary>
    Function estado_bono_pago_web(ByVal id_desde As String) As String
        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM Codigos_de_Acceso_Temporales_a_pagar_por_webs where id = @id_desde"
        mysqlcmd.Parameters.AddWithValue("@id_desde", id_desde)

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read
            estado_bono_pago_web = sonido.Item("pagado")
        End While

        dbCon.Close()

        Return estado_bono_pago_web

    End Function




    Sub llenartipos_cursos_listado()
        Listado_de_Cursos_Abonos.ComboBox1.Items.Clear()
        Listado_de_Cursos_Abonos.ComboBox1.Items.Add("Todos")

        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim sonido As MySqlDataReader
        Dim mysqlcmd As New MySqlCommand

        mysqlcmd.Connection = dbCon
        mysqlcmd.CommandText = "SELECT * FROM tipos_de_cursos"

        mysqlcmd.CommandType = CommandType.Text
        mysqlcmd.Connection = dbCon

        sonido = mysqlcmd.ExecuteReader


        While sonido.Read

            Listado_de_Cursos_Abonos.ComboBox1.Items.Add(sonido.Item("id") & " - " & sonido.Item("descripcion"))

        End While

        dbCon.Close()


        Listado_de_Cursos_Abonos.ComboBox1.SelectedIndex = 0

    End Sub


End Class
