' V14, V15, V22, V23, V24: catalogue, offers and stock, labels and barcodes, card design, KRD13M module.
Public Class Catalogo
    Inherits Prueba
    Private Function Id(ByVal sql As String, ByVal ParamArray v() As Object) As Integer
        Return CInt(Valor(sql, v))
    End Function

    ' A button on a tab page clicks only while its page is the one shown, as for a user.
    Private Sub Pulsar(ByVal b As Button)
        Dim c As Control = b
        While c.Parent IsNot Nothing
            If TypeOf c.Parent Is TabPage Then DirectCast(c.Parent.Parent, TabControl).SelectedTab = c.Parent
            c = c.Parent
        End While
        b.PerformClick()
    End Sub

    <Fact>
    Public Sub V14_NuevaFamiliaDesdeElMenuYSuListado()
        Dim f As form1 = F1()
        Responder(Sub() f.NuevaFamiliaToolStripMenuItem.PerformClick(),
                  Sub(d)
                      Dim a = DirectCast(d, altafamilia)
                      a.desc.Text = "Bebidas V14" : a.pag.Text = "1" : a.pos.Text = "2"
                      a.ps.Text = "10" : a.pc.Text = "12,1" : a.iva.SelectedIndex = 3
                      a.Button2.PerformClick()
                  End Sub)
        Assert.Equal(CDbl(12.1), CDbl(Valor("SELECT precio_c_iva FROM familias WHERE descripcion = 'Bebidas V14' AND pagina = '1' AND posicion = '2' AND iva = 3")))
        Dim filas As Integer = 0
        Responder(Sub() f.ListadoDeFamiliasToolStripMenuItem.PerformClick(), Sub(d) filas = Formularios.listfam.DataGrid1.Rows.Count)
        Assert.True(filas >= 1)
    End Sub

    <Fact>
    Public Sub V14_GrupoDeFamiliasNuevoYModificado()
        Dim f As form1 = F1()
        Responder(Sub() f.GruposDeFamiliasToolStripMenuItem.PerformClick(),
                  Sub(d)
                      Dim g = Formularios.grupos
                      g.descdepartamento.Text = "Refrescos V14" : g.Button1.PerformClick()
                  End Sub)
        Dim idg As Integer = Id("SELECT ID FROM grupo WHERE descripcion = 'Refrescos V14'")
        Responder(Sub() f.GruposDeFamiliasToolStripMenuItem.PerformClick(),
                  Sub(d)
                      Dim g = Formularios.grupos
                      g.coddepartamenton.Text = CStr(idg) : g.descdepartamenton.Text = "Zumos V14" : g.guardep.PerformClick()
                  End Sub)
        Assert.Equal("Zumos V14", Valor("SELECT descripcion FROM grupo WHERE ID = @p0", idg))
    End Sub

    <Fact>
    Public Sub V14_NuevoArticuloConFamiliaEIngrediente()
        Sql("INSERT INTO familias (descripcion) VALUES ('Cafes V14')")
        Sql("INSERT INTO ingredientes (descripcion) VALUES ('Cafe molido V14')")
        Dim fam As Integer = Id("SELECT MAX(id) FROM familias")
        Dim f As form1 = F1()
        Responder(Sub() f.NuevoArticuloToolStripMenuItem.PerformClick(),
                  Sub(d)
                      Dim a = Formularios.altaarticulo
                      Assert.Equal(Valor("SELECT COUNT(*) FROM articulos") + 1, CLng(a.cod.Text))
                      a.desc.Text = "Cortado V14" : a.codigo_de_barras.Text = "8400000000147" : a.pc1.Text = "1,5"
                      a.fam1.SelectedIndex = a.fam1.FindStringExact(fam & " - Cafes V14")
                      a.ComboBox2.SelectedIndex = a.ComboBox2.Items.Count - 1 : a.cant_ingre.Text = "2"
                      a.Button2.PerformClick()
                  End Sub)
        Assert.Equal(CStr(fam), Valor("SELECT familia FROM articulos WHERE codigo_de_barras = '8400000000147'"))
        Assert.Equal(Id("SELECT COUNT(*) FROM ingredientes"), Id("SELECT ingrediente FROM articulos WHERE descripcion = 'Cortado V14'"))
        Responder(Sub() f.ListadoDeArticulosToolStripMenuItem.PerformClick(), Sub(d) Assert.True(Formularios.listart.DataGrid1.Rows.Count >= 1))
    End Sub

    <Fact>
    Public Sub V14_NuevoIngredienteYSuListado()
        Dim f As form1 = F1()
        Responder(Sub() f.NuevoIngredienteToolStripMenuItem.PerformClick(),
                  Sub(d)
                      Dim a = Formularios.altaingredientes
                      a.desc.Text = "Leche V14" : a.stock.Text = "30" : a.Button2.PerformClick()
                  End Sub)
        Assert.Equal("30", Valor("SELECT stock FROM ingredientes WHERE descripcion = 'Leche V14'"))
        Dim textos As String = ""
        Responder(Sub() f.ListadoDeIngredientesToolStripMenuItem.PerformClick(),
                  Sub(d) textos = String.Join("|", Formularios.Listingre.DataGrid1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("descripcion").Value))))
        Assert.Contains("Leche V14", textos)
    End Sub

    <Fact>
    Public Sub V14_ArticuloPorCodigoDeBarrasSeModifica()
        Sql("INSERT INTO articulos (descripcion, codigo_de_barras, familia, pc1) VALUES ('Tostada V14', '8400000000222', '7', 2)")
        Dim f As form1 = F1()
        Dim l = Formularios.lec_mod_art_cb, m = Formularios.mod_Art_cod_bar, desc As String = ""
        Dim r = Responder(Sub() f.BuscarArticuloPorCodigoDeBarrasToolStripMenuItem.PerformClick(),
                          Sub(d)
                              If d Is l Then l.codigo_de_barras.Text = "8400000000222" : l.Button1.PerformClick()
                              If d Is m Then desc = m.desc.Text : m.pc1.Text = "2.4" : m.Button1.PerformClick()
                          End Sub)
        Assert.Equal("Tostada V14", desc)
        Assert.Contains(r, Function(s) s.Contains("Datos Guardados"))
        Assert.Equal(CDbl(2.4), CDbl(Valor("SELECT pc1 FROM articulos WHERE codigo_de_barras = '8400000000222' AND familia = '7'")))
    End Sub

    ' Opened by its barcode and saved with no change, the article's row stays as it was.
    <Fact>
    Public Sub V14_ArticuloPorCodigoDeBarrasGuardadoSinCambiosQuedaIgual()
        Sql("INSERT INTO familias (descripcion) VALUES ('Tapas V14')")
        Sql("INSERT INTO ingredientes (descripcion) VALUES ('Aceite V14')")
        Dim fam As String = CStr(Id("SELECT MAX(id) FROM familias"))
        Sql("INSERT INTO articulos (descripcion, fabricante, codigo_de_barras, familia, familia3, pc1, ps2, iva, unidad_medida, ingpos1, ingpos17, ingcant1, ingcant17, chupito, copa, combinable, activo, cpc1) " &
            "VALUES ('Tapa V14', 'Casa', '8400000000333', @p0, @p0, 1.21, 0.5, 2, 'Kg/s', 1, 1, '2', '3', '1', '1', '1', '1', '1,5')", fam)
        Dim l = Formularios.lec_mod_art_cb, m = Formularios.mod_Art_cod_bar
        Dim antes As String = Fila("8400000000333")
        Responder(Sub() F1.BuscarArticuloPorCodigoDeBarrasToolStripMenuItem.PerformClick(),
                  Sub(d)
                      If d Is l Then l.codigo_de_barras.Text = "8400000000333" : l.Button1.PerformClick()
                      If d Is m Then m.Button1.PerformClick()
                  End Sub)
        Assert.Equal(antes, Fila("8400000000333"))
    End Sub

    Private Function Fila(ByVal cb As String) As String
        Dim t As New DataTable
        Using c As New MySqlConnection(F1.constr)
            Call New MySqlDataAdapter("SELECT * FROM articulos WHERE codigo_de_barras = '" & cb & "'", c).Fill(t)
        End Using
        Return String.Join("|", t.Rows(0).ItemArray)
    End Function

    ' The default VAT chosen in Opciones is the one a new article and the family list start with.
    <Fact>
    Public Sub V21_IvaPorDefectoDeOpcionesEnElCatalogo()
        Dim f As form1 = F1(), o = Formularios.opciones, ivas As String = ""
        Responder(Sub() f.OpcionesToolStripMenuItem.PerformClick(), Sub(d) If d Is o Then o.TaxRateBox.SelectedIndex = o.TaxRateBox.FindStringExact("21") : Pulsar(o.Button5))
        Responder(Sub() f.NuevoArticuloToolStripMenuItem.PerformClick(), Sub(d) If d Is Formularios.altaarticulo Then ivas &= Formularios.altaarticulo.ComboBox1.Text)
        Responder(Sub() f.ListadoDeFamiliasToolStripMenuItem.PerformClick(), Sub(d) If d Is Formularios.listfam Then ivas &= " " & Formularios.listfam.ComboBox1.Text)
        Assert.Equal("21 21", ivas)
    End Sub

    <Fact>
    Public Sub V14_FamiliaSinDescripcionNoSeGuarda()
        Dim a = Formularios.altafamilia
        Dim antes As Long = Valor("SELECT COUNT(*) FROM familias")
        Dim r = Responder(Sub() F1.NuevaFamiliaToolStripMenuItem.PerformClick(), Sub(d) If d Is a Then a.desc.Text = "" : a.Button2.PerformClick())
        Assert.Contains(r, Function(s) s.Contains("Introduzca Descripcion de la Familia"))
        Assert.Equal(antes, CLng(Valor("SELECT COUNT(*) FROM familias")))
    End Sub

    <Fact>
    Public Sub V15_OfertaDeUnArticuloDeUnaFamilia()
        Sql("INSERT INTO familias (descripcion) VALUES ('Bolleria V15')")
        Dim fam As Integer = Id("SELECT MAX(id) FROM familias")
        Sql("INSERT INTO articulos (descripcion, familia, pc1, ps1, iva) VALUES ('Croissant V15', @p0, 1.21, 1, 3)", CStr(fam))
        Dim f As form1 = F1()
        Responder(Sub() f.NuevaOfertaToolStripMenuItem.PerformClick(),
                  Sub(d)
                      Dim o = Formularios.alta_Oferta
                      o.ComboBox2.SelectedIndex = o.ComboBox2.FindStringExact(fam & " - Bolleria V15")
                      o.ComboBox1.SelectedIndex = 1
                      Assert.Equal("1.21", Replace(o.pc1.Text, ",", "."))
                      o.fechalistados1.Text = "2026-01-01" : o.fechalistados2.Text = "2026-01-31"
                      o.pco1.Text = "0,99" : o.pso1.Text = "0,82"
                      o.Button1.PerformClick()
                  End Sub)
        Assert.Equal(CDbl(0.99), CDbl(Valor("SELECT precio_c_iva FROM ofertas WHERE articulo = 'Croissant V15' AND Fecha_desde = '2026-01-01' AND fecha_hasta = '2026-01-31'")))
    End Sub

    ' Buscar por Codigo de Barras fills the offer form for an article in the family's list (chosen
    ' there too) and for one that is not.
    <Fact>
    Public Sub V15_OfertaPorCodigoDeBarras()
        Sql("INSERT INTO familias (descripcion) VALUES ('Bebidas V15')")
        Dim fam As String = CStr(Id("SELECT MAX(id) FROM familias")), o = Formularios.alta_Oferta, cb As String = "", vistos As New List(Of String)
        Sql("INSERT INTO articulos (descripcion, familia, codigo_de_barras, pc1, ps1, iva) VALUES ('Agua V15', @p0, '8400000001501', 1.21, 1, 3), ('Bocadillo V15', @p0, '8400000001502', 3.63, 3, 3), ('Cafe V15', '0', '8400000001503', 2.42, 2, 3)", fam)
        Responder(Sub() F1.NuevaOfertaToolStripMenuItem.PerformClick(),
                  Sub(d)
                      If d Is o Then
                          o.ComboBox2.SelectedIndex = o.ComboBox2.FindStringExact(fam & " - Bebidas V15")
                          For Each cb In {"8400000001502", "8400000001503"}
                              o.Button4.PerformClick()
                              vistos.Add(o.ComboBox1.Text & " " & o.nom_art.Text & " " & o.pc1.Text & " " & o.pco1.Text & " " & o.ps1.Text)
                          Next
                      ElseIf d.Controls.OfType(Of TextBox).Any() Then
                          d.Controls.OfType(Of TextBox).First().Text = cb : d.AcceptButton.PerformClick()
                      End If
                  End Sub)
        Dim b As Integer = Id("SELECT id FROM articulos WHERE descripcion = 'Bocadillo V15'"), c As Integer = Id("SELECT id FROM articulos WHERE descripcion = 'Cafe V15'")
        Assert.Equal({b & " - Bocadillo V15 Bocadillo V15 3.63 3.63 3", c & " - Cafe V15 Cafe V15 2.42 2.42 2"}, vistos.Select(Function(s) Replace(s, ",", ".")))
    End Sub

    <Fact>
    Public Sub V15_OfertaSinArticuloNoSeGuarda()
        Dim antes As Long = Valor("SELECT COUNT(*) FROM ofertas")
        Dim r = Responder(Sub() F1.NuevaOfertaToolStripMenuItem.PerformClick(), Sub(d) If d Is Formularios.alta_Oferta Then Formularios.alta_Oferta.ComboBox1.SelectedIndex = 0 : Formularios.alta_Oferta.Button1.PerformClick())
        Assert.Contains(r, Function(s) s.Contains("Escoja Articulo"))
        Assert.Equal(antes, CLng(Valor("SELECT COUNT(*) FROM ofertas")))
    End Sub

    <Fact>
    Public Sub V15_StockSumadoPorCodigoDeBarrasEnElLocalYConsultado()
        Sql("INSERT INTO ingredientes (descripcion, stock, stock2) VALUES ('Agua V15', '5', '5')")
        Dim ing As Integer = Id("SELECT MAX(id) FROM ingredientes")
        Sql("INSERT INTO articulos (descripcion, codigo_de_barras, ingrediente, cant_ingrediente) VALUES ('Pack agua V15', '8400000000505', @p0, '6')", ing)
        Dim f As form1 = F1()
        f.Nlocal.Text = "2"
        Responder(Sub() f.AñadirStockDeIngredientesToolStripMenuItem.PerformClick(),
                  Sub(d)
                      Dim s = Formularios.Añadir_Stock_cb
                      s.cantidad.Text = "2" : s.codigo_de_barras.Text = "8400000000505" : s.Button2.PerformClick()
                  End Sub)
        Assert.Equal("17", Valor("SELECT stock2 FROM ingredientes WHERE id = @p0", ing))
        Assert.Equal("5", Valor("SELECT stock FROM ingredientes WHERE id = @p0", ing))
        Dim visto As String = ""
        Responder(Sub() f.ToolStripMenuItem4.PerformClick(),
                  Sub(d)
                      Formularios.cons_stock.que.Text = "Agua V15" : Formularios.cons_stock.Button22.PerformClick()
                      visto = CStr(Formularios.cons_stock.DataGrid5.Rows(0).Cells("stock2").Value)
                  End Sub)
        Assert.Equal("17", visto)
    End Sub

    <Fact>
    Public Sub V15_ArticuloSinIngredienteNoSumaStock()
        Sql("INSERT INTO articulos (descripcion, codigo_de_barras) VALUES ('Suelto V15', '8400000000600')")
        Dim antes As String = Valor("SELECT GROUP_CONCAT(stock) FROM ingredientes")
        Dim a = Formularios.Añadir_Stock_cb
        Dim r = Responder(Sub() F1.AñadirStockDeIngredientesToolStripMenuItem.PerformClick(), Sub(d) If d Is a Then a.codigo_de_barras.Text = "8400000000600" : a.Button2.PerformClick())
        Assert.Contains(r, Function(s) s.Contains("SIN INGREDIENTE"))
        Assert.Equal(antes, Valor("SELECT GROUP_CONCAT(stock) FROM ingredientes"))
    End Sub

    <Fact>
    Public Sub V22_Code128CDigitoDeControl()
        ' 1234 in set C: start C (105) + 12x1 + 34x2 = 185; 185 mod 103 = 82.
        Dim b As String = New BarCode128().GenerarBarrasImpresora("1234", BarCode128.eTipoDeCódigo128.CODIGO_AUTOMATICO, -1, -1, 10, 250, False, "System", 4)
        Assert.Equal("211232" & "112232" & "131123" & "121241" & "2331112", b)
        Assert.Equal(b, Formularios.etiquetas.patron_barras)
    End Sub

    <Fact>
    Public Sub V22_Code128BDigitoDeControl()
        ' PJJ123C in set B: 104 + 48 + 42x2 + 42x3 + 17x4 + 18x5 + 19x6 + 35x7 = 879; 879 mod 103 = 55.
        Dim b As String = New BarCode128().GenerarBarrasImpresora("PJJ123C", BarCode128.eTipoDeCódigo128.cC128_B, -1, -1, 10, 250, False, "System", 4)
        Assert.StartsWith("211214", b)
        Assert.EndsWith("311321" & "2331112", b)
        Assert.Equal(6 * 9 + 7, b.Length)
    End Sub

    <Fact>
    Public Sub V22_EtiquetasListaFamiliasYColaDeImpresion()
        Sql("INSERT INTO familias (descripcion) VALUES ('Etiquetas V22')")
        Sql("INSERT INTO cola_impresion (id_articulo) VALUES ('1')")
        Dim items As New List(Of String), cola As Integer = 0
        Responder(Sub() F1.EtiquetasToolStripMenuItem.PerformClick(),
                  Sub(d)
                      items.AddRange(Formularios.etiquetas.ComboBox2.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                      cola = Formularios.etiquetas.DataGrid1.Rows.Count
                  End Sub)
        Assert.Contains(items, Function(s) s.EndsWith("Etiquetas V22"))
        Assert.True(cola >= 1)
    End Sub

    ' Labels: a family chosen lists its articles; a double click on one puts it in the print queue.
    <Fact>
    Public Sub V22_FamiliaListaSusArticulosYElElegidoVaALaCola()
        Sql("INSERT INTO familias (descripcion) VALUES ('Quesos V22')")
        Dim fam As Integer = Id("SELECT MAX(id) FROM familias")
        Sql("INSERT INTO articulos (descripcion, familia2) VALUES ('Manchego V22', @p0)", CStr(fam))
        Dim art As Integer = Id("SELECT MAX(ID) FROM articulos"), filas As Integer = -1
        Responder(Sub() F1.EtiquetasToolStripMenuItem.PerformClick(),
                  Sub(d)
                      Dim et = Formularios.etiquetas
                      If d IsNot et Then Exit Sub
                      et.ComboBox2.SelectedIndex = et.ComboBox2.FindStringExact(fam & " - Quesos V22")
                      filas = CType(et.DataGrid5.DataSource, DataView).Count
                      Programa.Pulsar(et.DataGrid5, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
                  End Sub)
        Assert.Equal(1, filas)
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM cola_impresion WHERE id_articulo = @p0", CStr(art))))
    End Sub

    <Fact>
    Public Sub V23_DisenoDeTarjetaGuardadoYListado()
        Dim f As form1 = F1()
        Dim d2 = Formularios.dise_tarj2
        d2.N_N_DISE.Text = "Diseño V23"
        Responder(Sub() d2.GuardarToolStripMenuItem.PerformClick())
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM D_TAR2 WHERE nombre = 'Diseño V23'")))
        Dim lista As New List(Of String)
        Responder(Sub() f.TarjetaDeusuariosToolStripMenuItem.PerformClick(),
                  Sub(d)
                      If TypeOf d Is dise_tarj2 Then lista.AddRange(d2.disenos.Items.Cast(Of Object).Select(Function(o) CStr(o))) : d.Hide()
                  End Sub)
        Assert.Contains(lista, Function(s) s.EndsWith("Diseño V23"))
    End Sub

    <Fact>
    Public Sub V24_ListadoDeRecargas()
        F1.añadir_recarga_kerd13m("Recarga", "10000", "500", "10500", "TARJ-V24")
        Dim filas As Integer = 0
        Responder(Sub() F1.ModuloTarjetasKRD13MToolStripMenuItem.PerformClick(),
                  Sub(d)
                      If TypeOf d Is Tarjetas_KRD13M Then Pulsar(DirectCast(d, Tarjetas_KRD13M).Button10)
                      If Not TypeOf d Is list_reckrd13m Then Exit Sub
                      Dim l = DirectCast(d, list_reckrd13m)
                      l.fechalistados1.Text = Now.ToString("yyyy-MM-dd") : l.fechalistados2.Text = Now.ToString("yyyy-MM-dd")
                      l.Button1.PerformClick()
                      filas = l.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) CStr(r.Cells("tarjeta").Value) = "TARJ-V24")
                  End Sub)
        Assert.Equal(1, filas)
        Assert.Equal(CDbl(10500), CDbl(Valor("SELECT saldo_nuevo FROM recargas_KRD13M WHERE tarjeta = 'TARJ-V24'")))
    End Sub

    <Fact>
    Public Sub V24_RecargaSinConsultarSaldoAvisa()
        Dim r = Responder(Sub() F1.ModuloTarjetasKRD13MToolStripMenuItem.PerformClick(),
                          Sub(d) If TypeOf d Is Tarjetas_KRD13M Then DirectCast(d, Tarjetas_KRD13M).s_a.Text = "-" : Pulsar(DirectCast(d, Tarjetas_KRD13M).Button14))
        Assert.Contains(r, Function(s) s.Contains("Primero consulte el saldo"))
    End Sub
    ' Dates picked on the written forms' pop-up calendars reach the SQL as yyyy-MM-dd: Ofertas lists
    ' the offers between two days; Tarifas saves an exception for a day, lists it and it can be picked.
    <Fact>
    Public Sub V21_FechasDeOfertasYExcepcionesDesdeElCalendario()
        Dim d1 As New Date(Today.Year, Today.Month, If(Today.Day = 10, 11, 10)), d2 As New Date(Today.Year, Today.Month, If(Today.Day = 20, 21, 20))
        Sql("DELETE FROM ofertas WHERE articulo LIKE '% V21c'")
        Sql("INSERT INTO ofertas (id_articulo, articulo, Fecha_desde, fecha_hasta, precio_c_iva) VALUES ('1', 'Mes V21c', @p0, @p1, 1), ('2', 'Trimestre V21c', @p2, @p3, 2)",
            d1.AddDays(-9), d2.AddDays(8), d1.AddMonths(-1), d2.AddMonths(1))
        Dim ofertas As Integer = -1
        Responder(Sub() F1.NuevaOfertaToolStripMenuItem.PerformClick(),
                  Sub(d)
                      Dim o = Formularios.alta_Oferta
                      If d IsNot o Then Exit Sub
                      Programa.Pulsar(o.fechalistados1) : ElegirDia(o.Controls.OfType(Of MonthCalendar).Single(Function(m) m.Visible), d1)
                      Programa.Pulsar(o.fechalistados2) : ElegirDia(o.Controls.OfType(Of MonthCalendar).Single(Function(m) m.Visible AndAlso m.Left > o.fechalistados2.Left - 10), d2)
                      o.Button3.PerformClick()
                      ofertas = o.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) CStr(r.Cells("articulo").Value) Like "* V21c")
                  End Sub)
        Assert.Equal(2, ofertas)
        Sql("DELETE FROM excepciones")
        If Valor("SELECT COUNT(*) FROM tpv") = 0 Then Sql("INSERT INTO tpv (descripcion, N_Local) VALUES ('Caja V21c', 1)")
        Dim fecha As String = "", listadas As Integer = -1, elegida As String = ""
        Responder(Sub() F1().TarifasToolStripMenuItem.PerformClick(), Sub(d)
                                                                         Dim ta = CType(d, tarifas)
                                                                         ta.ComboBox49.SelectedIndex = 1
                                                                         Programa.Pulsar(ta.TextBox193) : ElegirDia(ta.Controls.OfType(Of MonthCalendar).Single(Function(m) m.Visible), d1)
                                                                         fecha = ta.TextBox193.Text
                                                                         ta.Button1.PerformClick()
                                                                         listadas = CType(ta.DataGridView1.DataSource, DataView).Count
                                                                         Programa.Pulsar(ta.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                                                                         elegida = ta.Label396.Text
                                                                     End Sub)
        Assert.Equal(d1.ToString("yyyy-MM-dd"), fecha)
        Assert.Equal(1, listadas)
        Assert.Equal(d1.ToString("yyyy/MM/dd"), elegida)
        Assert.Equal(CLng(24), CLng(Valor("SELECT COUNT(*) FROM excepciones WHERE fecha = @p0", d1)))
    End Sub
End Class
