' V19-V21: the till (tpv) and its sales, reports and configuration, from form1's button and menus.
Public Class Ventas
    Inherits Prueba
    ' A site with one till, a family on page 1 and two articles in it (tariff 1 and 2 prices).
    Private Sub Tienda()
        Sql("DELETE FROM locales") : Sql("DELETE FROM tpv") : Sql("DELETE FROM familias") : Sql("DELETE FROM articulos")
        Sql("DELETE FROM tickets") : Sql("DELETE FROM l_tickets")
        Sql("INSERT INTO locales (ID, descripcion) VALUES (1, 'Local Centro')")
        Sql("INSERT INTO tpv (ID, descripcion, N_Local) VALUES (1, 'Caja 1', 1)")
        Sql("INSERT INTO familias (id, descripcion, pagina, posicion) VALUES (1, 'Bebidas', '1', '1')")
        Sql("INSERT INTO articulos (ID, descripcion, familia, pagina, posicion, pc1, pc2, iva) VALUES (1, 'Agua', '1', '1', '1', 1.5, 2, 0), (2, 'Zumo', '1', '1', '2', 2.25, 3, 0)")
        F1()
        Formularios.tpv.ntarifa.Text = "1"
        Formularios.tpv.ndto.Text = "0"
    End Sub

    <Fact>
    Public Sub V19_VentaDeDosArticulosCierraElTicketQueListaListtick()
        Tienda()
        Dim f As form1 = F1()
        f.ntpv.Text = ""
        Responder(Sub() Pulsar(f.Button1), Sub(d)
                                               Dim s = CType(d, selectpv)
                                               s.depsec.SelectedIndex = 1
                                               s.ComboBox1.SelectedIndex = 1
                                               s.Button1.PerformClick()
                                           End Sub)
        Assert.Equal("1", f.ntpv.Text)
        EnLaTpv(Sub(t)
                    t.fam1.PerformClick()
                    t.art1.PerformClick()
                    t.art2.PerformClick()
                    Contestar(Of fpago)(Sub() t.Button54.PerformClick(), Sub(p) p.Button1.PerformClick())
                End Sub)
        Assert.Equal(3.75, CDbl(Valor("SELECT importe_total FROM tickets")))
        Assert.Equal(CLng(2), CLng(Valor("SELECT COUNT(*) FROM l_tickets")))
        Dim v As System.Data.DataView = Nothing
        Responder(Sub() f.ListadoDeTicketsVentasToolStripMenuItem.PerformClick(), Sub(d)
                                                                                    Dim l = CType(d, listtick)
                                                                                    l.fechalistados1.Text = Format(Now, "yyyy/MM/dd")
                                                                                    l.fechalistados2.Text = Format(Now, "yyyy/MM/dd")
                                                                                    l.Button1.PerformClick()
                                                                                    v = CType(l.DataGrid4.DataSource, System.Data.DataView)
                                                                                End Sub)
        Assert.Equal(1, v.Count)
        Assert.Equal(3.75, CDbl(v(0)("importe_total")))
    End Sub

    ' modtick, from a double click on the tickets listing: a manager deletes the ticket and its lines.
    <Fact>
    Public Sub V19_EncargadoEliminaElTicketDesdeElListado()
        Tienda()
        Sql("DELETE FROM camareros")
        Sql("INSERT INTO camareros (usuario, password, nombre, encargado) VALUES ('jefe', '1234', 'Jefe', '1')")
        Sql("INSERT INTO tickets (n_ticket, local, tpv, f_pago, fecha, hora, importe_total, anulado) VALUES ('7', '1', '1', 'Contado', CURDATE(), '10:00:00', 3.5, 0)")
        Sql("INSERT INTO l_tickets (N_ticket, cod_art, desc_Art, num_Art, fecha, TOTAL_IMPORTE) VALUES ('7', '1', 'Agua', 1, CURDATE(), 3.5)")
        Dim lineas As Integer = -1, quedan As Integer = -1
        Responder(Sub() F1().ListadoDeTicketsVentasToolStripMenuItem.PerformClick(), Sub(d)
                                                                                       Dim l = TryCast(d, listtick)
                                                                                       If l Is Nothing Then Exit Sub
                                                                                       l.fechalistados1.Text = Format(Now, "yyyy/MM/dd")
                                                                                       l.fechalistados2.Text = Format(Now, "yyyy/MM/dd")
                                                                                       l.Button1.PerformClick()
                                                                                       Contestar(Of modtick)(Sub() Pulsar(l.DataGrid4, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0)),
                                                                                           Sub(m)
                                                                                               lineas = CType(m.DataGridView1.DataSource, System.Data.DataView).Count
                                                                                               Contestar(Of IDentificacion_encargado)(Sub() m.Button5.PerformClick(),
                                                                                                                                      Sub(i)
                                                                                                                                          i.usuario.Text = "jefe"
                                                                                                                                          i.password.Text = "1234"
                                                                                                                                          i.Button1.PerformClick()
                                                                                                                                      End Sub)
                                                                                           End Sub)
                                                                                       quedan = CType(l.DataGrid4.DataSource, System.Data.DataView).Count
                                                                                   End Sub)
        Formularios.modtick.Dispose() ' now, not in Mono's finalizer at the end (it throws there with an owner set)
        Assert.Equal(1, lineas)
        Assert.Equal(0, quedan)
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM tickets WHERE n_ticket = '7'")))
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM l_tickets WHERE N_ticket = '7'")))
    End Sub

    ' Tariff 2 of the till, 10 % next-line discount and 21 % VAT (listart.ComboBox1 index 3).
    <Fact>
    Public Sub V19_TarifaDeLaTpvDescuentoEIvaDelTicket()
        Tienda()
        Sql("UPDATE articulos SET iva = 3 WHERE ID = 1")
        Dim total As String = ""
        EnLaTpv(Sub(t)
                    t.ntarifa.Text = "2"
                    t.ndto.Text = "10"
                    t.fam1.PerformClick()
                    t.art1.PerformClick()
                    total = t.total.Text
                    t.accion_Cerrar_Ticket()
                End Sub)
        Assert.Equal(1.8, CDbl(total))
        Assert.Equal(1.8, CDbl(Valor("SELECT importe_total FROM tickets")))
        Assert.Equal(1.49, CDbl(Valor("SELECT precio_SIVA FROM l_tickets")))
        Assert.Equal(2.0, CDbl(Valor("SELECT TOTAL_IMPORTE_SDTO FROM l_tickets")))
    End Sub

    ' Ver / Añadir / Descontar Anotacion Saldo Caja: the cash balance is the sum of the notes of the till.
    <Fact>
    Public Sub V19_AnotacionesDeCajaDesdeLaTpvDanElSaldo()
        Tienda()
        Sql("DELETE FROM anotaciones_de_caja")
        EnLaTpv(Sub(t)
                    t.TabControl1.SelectedTab = t.TabPage2
                    Contestar(Of añadir_saldo_caja)(Sub() t.Button26.PerformClick(), Sub(a)
                                                                                         a.TextBox2.Text = "50"
                                                                                         a.Button1.PerformClick()
                                                                                     End Sub)
                    Contestar(Of descontar_saldo_caja)(Sub() t.Button27.PerformClick(), Sub(a)
                                                                                            a.TextBox2.Text = "20"
                                                                                            a.Button1.PerformClick()
                                                                                        End Sub)
                    Contestar(Of comsal)(Sub() t.Button25.PerformClick(), Sub(c) Application.DoEvents())
                End Sub)
        Assert.Equal(30.0, CDbl(Formularios.comsal.Label2.Text))
        Assert.Equal(CLng(2), CLng(Valor("SELECT COUNT(*) FROM anotaciones_de_caja WHERE local = '1' AND tpv = '1'")))
    End Sub

    ' After a sale the till is counted (Arquear y Cerrar Sesion): the cash-count listing shows it and
    ' the articles-sold report adds up the units.
    <Fact>
    Public Sub V20_ArqueoYArticulosVendidosTrasUnaVenta()
        Tienda()
        Sql("DELETE FROM arqueos")
        Dim sesion As String = ""
        EnLaTpv(Sub(t)
                    t.fam1.PerformClick()
                    t.art1.PerformClick()
                    t.art1.PerformClick()
                    t.accion_Cerrar_Ticket()
                    t.TabControl1.SelectedTab = t.TabPage2
                    t.Button3.PerformClick()
                    sesion = t.Nsesion.Text
                End Sub)
        Assert.Equal("2", sesion)
        Assert.Equal("1 1 3", CStr(Valor("SELECT CONCAT_WS(' ', sesion, tickets, ventas_contado) FROM arqueos")))
        Dim arqueos As Integer = -1
        Dim hoy As String = Format(Now, "yyyy/MM/dd")
        Responder(Sub() F1().ListadoDeArqueosToolStripMenuItem.PerformClick(), Sub(d)
                                                                                  Dim l = CType(d, listarqueos)
                                                                                  l.fechalistados1.Text = hoy : l.fechalistados2.Text = hoy
                                                                                  l.Button1.PerformClick()
                                                                                  arqueos = CType(l.DataGrid4.DataSource, System.Data.DataView).Count
                                                                              End Sub)
        Assert.Equal(1, arqueos)
        Dim v As System.Data.DataView = Nothing
        Responder(Sub() F1().InformeArticulosVendidosToolStripMenuItem.PerformClick(), Sub(d)
                                                                                          Dim a = CType(d, art_vend)
                                                                                          a.fechalistados1.Text = hoy : a.fechalistados2.Text = hoy
                                                                                          a.Button1.PerformClick()
                                                                                          v = CType(a.DataGrid4.DataSource, System.Data.DataView)
                                                                                      End Sub)
        Assert.Equal(1, v.Count)
        Assert.Equal(2.0, CDbl(v(0)("unidades")))
        Assert.Equal(3.0, CDbl(v(0)("importe")))
    End Sub

    <Fact>
    Public Sub V20_AnotacionesDeCajaEnSuListado()
        Sql("DELETE FROM anotaciones_de_caja")
        Sql("INSERT INTO anotaciones_de_caja (fecha, hora, local, tpv, concepto, importe) VALUES (CURDATE(), '10:00:00', '1', '1', 'Monedas', 40)")
        Dim f As form1 = F1()
        f.AnotacionesDeCajaToolStripMenuItem.PerformClick()
        Dim l As list_anot_caja = Formularios.list_anot_caja
        l.fechalistados1.Text = Format(Now, "yyyy/MM/dd")
        l.fechalistados2.Text = Format(Now, "yyyy/MM/dd")
        l.Button1.PerformClick()
        Dim v = CType(l.DataGrid4.DataSource, System.Data.DataView)
        l.Button2.PerformClick()
        Assert.Equal(1, v.Count)
        Assert.Equal(40.0, CDbl(v(0)("importe")))
    End Sub

    ' A new site, a till in it (with its tariff table: 7 days x 24 hours at tariff 1) that the till picker
    ' lists, and the company data that heads the till.
    <Fact>
    Public Sub V21_LocalTpvYEmpresaNuevos()
        Sql("TRUNCATE locales") : Sql("TRUNCATE tpv") : Sql("DELETE FROM empresa") ' the site number is its place in the lists
        Dim f As form1 = F1()
        Responder(Sub() f.NuevoLocalToolStripMenuItem.PerformClick(), Sub(d)
                                                                         Dim l = CType(d, locales)
                                                                         l.descdepartamento.Text = "Local Norte"
                                                                         l.Button1.PerformClick()
                                                                     End Sub)
        Dim idlocal = Valor("SELECT ID FROM locales WHERE descripcion = 'Local Norte'")
        Assert.NotNull(idlocal)
        Dim idtpv As String = ""
        Responder(Sub() f.NuevaTPVToolStripMenuItem.PerformClick(), Sub(d)
                                                                       Dim t = CType(d, tpvs)
                                                                       idtpv = t.codseccion.Text
                                                                       t.depsec.SelectedIndex = 1
                                                                       t.descseccion.Text = "Barra"
                                                                       t.Button1.PerformClick()
                                                                   End Sub)
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM tpv WHERE descripcion = 'Barra' AND N_Local = @p0", idlocal)))
        Assert.Equal(CLng(168), CLng(Valor("SELECT COUNT(*) FROM tpv" & idtpv & " WHERE tarifa = '1'")))
        Dim cajas As New List(Of String)
        Responder(Sub() f.SeleccionLocalYNªTPVToolStripMenuItem.PerformClick(), Sub(d)
                                                                                   Dim s = CType(d, selectpv)
                                                                                   s.depsec.SelectedIndex = 1
                                                                                   cajas.AddRange(s.ComboBox1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                                                                               End Sub)
        Assert.Contains("Barra", cajas)
        Responder(Sub() f.EmpresaToolStripMenuItem.PerformClick(), Sub(d)
                                                                      Dim em = CType(d, empresa)
                                                                      em.nempresa.Text = "Gimnasio Sur"
                                                                      em.nif.Text = "B12345678"
                                                                  End Sub)
        f.showempresaventa()
        Assert.Equal("Gimnasio Sur", Formularios.tpv.nempresa.Text)
    End Sub

    ' A new customer type gives its discount to the till when a member of that type is the customer.
    <Fact>
    Public Sub V21_TipoDeClienteNuevoDaSuDescuentoEnLaTpv()
        Sql("DELETE FROM tipo_cliente")
        Dim f As form1 = F1()
        Responder(Sub() f.TiposDeusuariosToolStripMenuItem.PerformClick(), Sub(d)
                                                                              Dim c = CType(d, tipcli)
                                                                              c.desc.Text = "Socio"
                                                                              c.descu.Text = "15"
                                                                              c.Button1.PerformClick()
                                                                          End Sub)
        Dim id = Valor("SELECT ID FROM tipo_cliente WHERE descripcion = 'Socio'")
        Assert.NotNull(id)
        Formularios.tpv.tcli.Text = CStr(id)
        Formularios.tpv.comprobar_tipo_cliente()
        Assert.Equal("15", Formularios.tpv.ndto.Text)
        Formularios.tpv.cliente_Defecto()
    End Sub

    ' modtick, from a double click on the tickets listing: its header shows the ticket's total and seller.
    <Fact>
    Public Sub V19_ElListadoAbreElTicketConSuCabecera()
        Tienda()
        Sql("DELETE FROM camareros")
        Sql("INSERT INTO camareros (id, usuario, password, nombre) VALUES (4, 'marta', '1', 'Marta')")
        Sql("INSERT INTO tickets (n_ticket, local, tpv, vendedor, f_pago, fecha, hora, importe_entregado_fp1, importe_total, tipo, anulado) VALUES ('9', '1', '1', '4', 'Contado', CURDATE(), '10:00:00', 3.75, 3.75, 'Venta', 0)")
        Dim total As String = "", vendedor As String = ""
        Responder(Sub() F1().ListadoDeTicketsVentasToolStripMenuItem.PerformClick(), Sub(d)
                                                                                       Dim l = TryCast(d, listtick)
                                                                                       If l Is Nothing Then Exit Sub
                                                                                       l.fechalistados1.Text = Format(Now, "yyyy/MM/dd")
                                                                                       l.fechalistados2.Text = Format(Now, "yyyy/MM/dd")
                                                                                       l.Button1.PerformClick()
                                                                                       Contestar(Of modtick)(Sub() Pulsar(l.DataGrid4, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0)),
                                                                                           Sub(m)
                                                                                               total = m.imp_tot.Text
                                                                                               vendedor = m.vendedor.Text
                                                                                           End Sub)
                                                                                   End Sub)
        Formularios.modtick.Dispose() ' now, not in Mono's finalizer at the end (it throws there with an owner set)
        Assert.Equal(3.75, CDbl(total))
        Assert.Equal("Marta", vendedor)
    End Sub
End Class
