Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    '###############################################
    'RELLENO DE REJILLAS Y LISTAS, AYUDAS DE LA TPV
    '###############################################

    ' Llena la rejilla con la consulta; los valores van como parametros (@nombre, valor, ...).
    Private Sub llenar_rejilla(ByVal rejilla As DataGridView, ByVal consulta As String, ByVal ParamArray valores() As Object)
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd As New MySqlCommand(consulta, dbCon)
        For i As Integer = 0 To valores.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(valores(i)), valores(i + 1))
        Next
        Dim ds As New DataSet
        Try
            Dim da As New MySqlDataAdapter(cmd)
            da.Fill(ds)
            rejilla.DataSource = ds.Tables(0).DefaultView
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        dbCon.Close()
    End Sub

    ' Llena la lista con un primer elemento y "id - descripcion" de cada fila de la consulta.
    Private Sub llenar_lista(ByVal lista As ComboBox, ByVal primero As String, ByVal consulta As String, ByVal campo As String, ByVal ParamArray valores() As Object)
        lista.Items.Clear()
        lista.Items.Add(primero)
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd As New MySqlCommand(consulta, dbCon)
        For i As Integer = 0 To valores.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(valores(i)), valores(i + 1))
        Next
        Try
            Dim leer As MySqlDataReader = cmd.ExecuteReader()
            While leer.Read()
                If campo = "" Then
                    lista.Items.Add(leer("descripcion") & "")
                Else
                    lista.Items.Add(leer(0) & " - " & leer(campo))
                End If
            End While
            leer.Close()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        dbCon.Close()
        lista.SelectedIndex = 0
    End Sub

    ' Cuenta las filas de la consulta (0 si falla).
    Private Function contar(ByVal consulta As String) As Integer
        If Not dbCon4 Is Nothing Then
            dbCon4.Close()
        End If
        dbCon4.Open()
        Try
            contar = CInt(New MySqlCommand(consulta, dbCon4).ExecuteScalar())
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        dbCon4.Close()
    End Function

    ' Exporta la rejilla a un archivo CSV separado por ";" que abre Excel.
    Public Sub Exportar(ByVal rejilla As DataGridView)
        Dim d As New SaveFileDialog
        d.Filter = "CSV (Excel) (*.csv)|*.csv"
        If d.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim sb As New System.Text.StringBuilder
        Dim linea As New List(Of String)
        For Each c As DataGridViewColumn In rejilla.Columns
            If c.Visible Then linea.Add(c.HeaderText)
        Next
        sb.AppendLine(Join(linea.ToArray, ";"))
        For Each r As DataGridViewRow In rejilla.Rows
            If r.IsNewRow Then Continue For
            linea.Clear()
            For Each c As DataGridViewColumn In rejilla.Columns
                If c.Visible Then linea.Add(Replace(r.Cells(c.Index).Value & "", ";", ","))
            Next
            sb.AppendLine(Join(linea.ToArray, ";"))
        Next
        IO.File.WriteAllText(d.FileName, sb.ToString, System.Text.Encoding.Default)
        insertar_notificacion("Exportado " & d.FileName, "0")
    End Sub

    Public Sub showgrid_tipo_cursos()
        llenar_rejilla(tipos_de_cursos.DataGrid4, "SELECT * FROM tipos_de_cursos")
    End Sub

    ' Indice 0 de depsec = todos los tipos; si no, el indice es el tipo de maquina (como en Modificar_maquina).
    Public Sub showgrid_maquinas()
        If Maquinas.depsec.SelectedIndex <= 0 Then
            llenar_rejilla(Maquinas.DataGrid4, "SELECT * FROM maquinas")
        Else
            llenar_rejilla(Maquinas.DataGrid4, "SELECT * FROM maquinas where tipo_maquina = @tipo", "@tipo", Val(Maquinas.depsec.Text))
        End If
    End Sub

    ' Todas las TPV de todos los locales.
    Sub showgrid3()
        llenar_rejilla(tpvs.DataGrid3, "SELECT * FROM tpv")
    End Sub

    ' Resultado de creartablatempfichajesemparaejados (tabla temporal).
    Sub showgrid5()
        llenar_rejilla(fichemp.DataGrid4, "SELECT * FROM temporal")
    End Sub

    ' Resultado de creartablatempfichajesemparaejados_cli (tabla temporal).
    Sub showgrid5_cli()
        llenar_rejilla(listusu.FDataGrid4, "SELECT * FROM temporal")
    End Sub

    ' Exportacion basica de usuarios: solo datos de contacto, activos e inactivos.
    Public Sub showgridbus_usu_basico(ByVal que As String)
        llenar_rejilla(Usuarios.DataGrid4, "SELECT id,nombre,apellidos,dni,telefono,email FROM usuarios where (nombre like @que) or (apellidos like @que)", "@que", "%" & que & "%")
    End Sub

    ' Numeros de TAG de los articulos; vendido "0" o "1".
    Sub showgridbus_alta_tag(ByVal vendido As String)
        llenar_rejilla(altaarticulo.DataGrid4, "SELECT * FROM tags_numeros where vendido = @vendido", "@vendido", vendido)
    End Sub

    ' Stock de todos los ingredientes.
    Sub comprobar_stock_listado()
        showgridbus_compro_stock("")
    End Sub

    ' Articulos vendidos (l_tickets) entre las fechas de art_vend, en todos los locales.
    Sub buscar_venta_art_general()
        llenar_rejilla(art_vend.DataGrid4, "SELECT cod_art,desc_Art,SUM(num_Art) as unidades,SUM(TOTAL_IMPORTE) as importe FROM l_tickets where fecha between @fecha1 and @fecha2 group by cod_art,desc_Art order by unidades desc", _
                       "@fecha1", art_vend.fechalistados1.Text, "@fecha2", art_vend.fechalistados2.Text)
    End Sub

    ' Usuarios dentro del recinto (antipassback: apbdf = "D").
    Public Function numero_empleadosdentro() As Integer
        Return contar("SELECT count(*) FROM usuarios where apbdf = 'D'")
    End Function

    ' Usuarios con el fichaje abierto (df = "d" tras una entrada).
    Public Function numero_empleadostrabajando() As Integer
        Return contar("SELECT count(*) FROM usuarios where df = 'd'")
    End Function

    '###############################################
    'LISTAS
    '###############################################

    Sub llenartipos_cursos_listado_cli()
        llenar_lista(listusu.ComboBox1, "Todos", "SELECT * FROM tipos_de_cursos", "descripcion")
    End Sub

    Sub llenarseccionesalta()
        llenar_lista(altausuario.seccionalta, "Escoja Seccion", "SELECT * FROM secciones", "seccion")
    End Sub

    Sub llenarseccionesalta2()
        llenar_lista(altausuario.seccionalta, "Escoja Seccion", "SELECT * FROM secciones where ndepartamento = @dep", "seccion", "@dep", CStr(Val(altausuario.departamentoALTA.Text)))
    End Sub

    Sub llenarseccionesalta_rfid()
        llenar_lista(ALTA_USU_RFID_aCT.secc, "Escoja Seccion", "SELECT * FROM secciones where ndepartamento = @dep", "seccion", "@dep", CStr(Val(ALTA_USU_RFID_aCT.depa.Text)))
    End Sub

    Sub llenarsecciones2()
        llenar_lista(listusu.seccion, "Escoja Seccion", "SELECT * FROM secciones where ndepartamento = @dep", "seccion", "@dep", CStr(Val(listusu.departamento.Text)))
    End Sub

    Sub llenargrupos_list_fam()
        llenar_lista(listfam.ComboBox2, "Todos los Grupos", "SELECT * FROM grupo", "descripcion")
    End Sub

    ' "0 - ..." lista todos los articulos en showgrid_art_fam_eti.
    Sub llenarfamaetique()
        llenar_lista(etiquetas.ComboBox2, "0 - Todas las Familias", "SELECT * FROM familias", "descripcion")
    End Sub

    ' La posicion en la lista es el numero de TPV (como en guardar_excep).
    Sub llenartpv()
        llenar_lista(tarifas.ComboBox49, "Seleccionar TPV", "SELECT * FROM tpv", "")
    End Sub

    ' local es la posicion del local en la lista (N_Local de la tabla tpv).
    Sub llenartpv_list_usu(ByVal local As String)
        llenar_lista(listusu.la_tpv, "Todas las TPV", "SELECT * FROM tpv where N_Local = @local", "", "@local", local)
    End Sub

    ' Familias de la primera pagina en los botones de la TPV.
    Sub llenarfamtpv()
        Dim fam() As Button = {tpv.fam1, tpv.fam2, tpv.fam3, tpv.fam4, tpv.fam5, tpv.fam6, tpv.fam7, tpv.fam8, tpv.fam9}
        Dim idfam() As Label = {tpv.idfam1, tpv.idfam2, tpv.idfam3, tpv.idfam4, tpv.idfam5, tpv.idfam6, tpv.idfam7, tpv.idfam8, tpv.idfam9}
        For i As Integer = 0 To 8
            fam(i).Text = "" : idfam(i).Text = ""
        Next
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT id, descripcion, posicion FROM familias where pagina = '1'", dbCon)
        Dim leer As MySqlDataReader = cmd.ExecuteReader()
        While leer.Read()
            Dim p As Integer = Val(leer("posicion") & "")
            If p >= 1 And p <= 9 Then fam(p - 1).Text = leer("descripcion") & "" : idfam(p - 1).Text = leer("id") & ""
        End While
        leer.Close()
        dbCon.Close()
        tpv.Npagfam.Text = "1"
    End Sub

    '###############################################
    'EMPRESA, CAJA Y TPV
    '###############################################

    ' Lee los datos de la empresa (tabla empresa, fila 1).
    Private Function datos_empresa() As String()
        Dim d() As String = {"", "", "", "", ""}
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Try
            Dim leer As MySqlDataReader = New MySqlCommand("SELECT nempresa,nif,direccion,telefono,email FROM empresa where id = 1", dbCon).ExecuteReader()
            If leer.Read() Then
                For i As Integer = 0 To 4
                    d(i) = leer(i) & ""
                Next
            End If
            leer.Close()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        dbCon.Close()
        Return d
    End Function

    Sub showempresa()
        Dim d() As String = datos_empresa()
        empresa.nempresa.Text = d(0)
        empresa.nif.Text = d(1)
        empresa.direccion.Text = d(2)
        empresa.telefono.Text = d(3)
        empresa.email.Text = d(4)
    End Sub

    ' Cabecera de empresa de los tickets de la TPV.
    Sub showempresaventa()
        Dim d() As String = datos_empresa()
        tpv.nempresa.Text = d(0)
        tpv.nif.Text = d(1)
        tpv.direccion.Text = d(2)
        tpv.telefono.Text = d(3)
    End Sub

    ' Saldo actual de caja (suma de las anotaciones del local y la TPV) en las ventanas de caja.
    Public Sub show_anotacion_act_caja()
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT IFNULL(SUM(importe),0) FROM anotaciones_de_caja where local = @local and tpv = @tpv", dbCon)
        cmd.Parameters.AddWithValue("@local", tpv.Nlocal.Text)
        cmd.Parameters.AddWithValue("@tpv", tpv.Ntpv.Text)
        Dim saldo As String = "0"
        Try
            saldo = Format(CDbl(cmd.ExecuteScalar()), "0.00")
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        dbCon.Close()
        añadir_saldo_caja.TextBox1.Text = saldo
        descontar_saldo_caja.TextBox1.Text = saldo
        comsal.Label2.Text = saldo
    End Sub

    ' Local, TPV, sesion y ticket de la TPV, sin abrirla.
    Public Sub iniciar_basico_de_la_tpv()
        tpv.Nsesion.Text = ultsesion()
        tpv.Nlocal.Text = Nlocal.Text
        tpv.Ntpv.Text = ntpv.Text
        tpv.Nticket.Text = ultticket()
    End Sub

    '###############################################
    'IMAGENES
    '###############################################

    Private Function redimensionar(ByVal ruta As String, ByVal ancho As Integer, ByVal alto As Integer) As Image
        Using original As Image = Image.FromFile(ruta)
            Return New Bitmap(original, ancho, alto)
        End Using
    End Function

    ' Foto de vendedor (PictureBox de 45 x 45).
    Public Function resizeImage(ByVal ruta As String) As Image
        Return redimensionar(ruta, 45, 45)
    End Function

    ' Foto de usuario (PictureBox de 100 x 100).
    Public Function resizeImage_100(ByVal ruta As String) As Image
        Return redimensionar(ruta, 100, 100)
    End Function

    ' Fondo de la tarjeta de usuario (332 x 212).
    Public Function resizeImage_332_212(ByVal ruta As String) As Image
        Return redimensionar(ruta, 332, 212)
    End Function

End Class
