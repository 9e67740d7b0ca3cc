' V16, V19-V21: invoices, vouchers and rooms from the till's buttons; the invoices listing and the
' balances analysis; tariffs and POS options from form1's menus.
Public Class Facturacion
    Inherits Prueba

    ' A site with one till and two articles on page 1 of family 1: Agua at 21 % VAT, Zumo at 0 %.
    Private Shared Sub Tienda()
        For Each t As String In {"locales", "tpv", "familias", "articulos", "tickets", "l_tickets", "facturas", "vales"}
            Sql("DELETE FROM " & t)
        Next
        Sql("INSERT INTO locales (ID, descripcion) VALUES (1, 'Local Centro')")
        Sql("INSERT INTO tpv (ID, descripcion, N_Local) VALUES (1, 'Caja 1', 1)")
        Sql("INSERT INTO familias (id, descripcion, pagina, posicion) VALUES (1, 'Bebidas', '1', '1')")
        Sql("INSERT INTO articulos (ID, descripcion, familia, pagina, posicion, pc1, iva) VALUES (1, 'Agua', '1', '1', '1', 12.1, 3), (2, 'Zumo', '1', '1', '2', 5, 0)")
        Formularios.tpv.ntarifa.Text = "1"
        Formularios.tpv.cliente_Defecto()
    End Sub

    ' A dialog of the till answered by respuesta; Mono leaves the till disabled after it (closed from here).
    Private Shared Sub Dialogo(Of T As Form)(ByVal tp As tpv, ByVal boton As Button, ByVal respuesta As Action(Of T))
        Contestar(Of T)(Sub() boton.PerformClick(), respuesta)
        tp.Enabled = True
    End Sub

    ' Crear Factura on an open ticket: the invoice gets the next number, the ticket's total with the
    ' base and VAT of each line at its own rate, the customer typed in; Guardar and Cerrar Factura
    ' leave it closed and the ticket closed after it carries the invoice's ticket number.
    <Fact>
    Public Sub V19_FacturaDelTicketDesdeLaTpv()
        Tienda()
        EnLaTpv(Sub(t)
                    t.fam1.PerformClick()
                    t.art1.PerformClick()
                    t.art2.PerformClick()
                    Dialogo(Of crear_factura)(t, t.Button6, Sub(c)
                                                                c.N_CLI.Text = "Ana"
                                                                c.APE_CLI.Text = "Ruiz"
                                                                c.DNI_CLI.Text = "12345678Z"
                                                                c.Button3.PerformClick()
                                                                c.Button6.PerformClick()
                                                            End Sub)
                    t.accion_Cerrar_Ticket()
                End Sub)
        Dim ticket = Valor("SELECT n_ticket FROM tickets")
        Assert.Equal("Cerrada", Valor("SELECT estado FROM facturas WHERE n_factura = '1' AND ticket = @p0", ticket))
        Assert.Equal("Ana Ruiz", Valor("SELECT cliente FROM facturas"))
        Assert.Equal(17.1, CDbl(Valor("SELECT importe FROM facturas")))
        Assert.Equal(15.0, CDbl(Valor("SELECT base_imponible FROM facturas")))
        Assert.Equal(2.1, CDbl(Valor("SELECT importe_iva FROM facturas")))
    End Sub

    ' Vales: a voucher for an amount valid until a date, numbered after the last one.
    <Fact>
    Public Sub V19_ValePorImporteDesdeLaTpv()
        Tienda()
        Sql("INSERT INTO vales (n_vale, importe_total) VALUES ('4', 5)")
        EnLaTpv(Sub(t)
                    Dialogo(Of Vale_x_importe)(t, t.Button30, Sub(v)
                                                                  v.fechalistados2.Text = Format(Now.AddDays(30), "yyyy-MM-dd")
                                                                  v.importe_vale.Text = "12"
                                                                  v.Button3.PerformClick()
                                                              End Sub)
                End Sub)
        Assert.Equal(12.0, CDbl(Valor("SELECT importe_total FROM vales WHERE n_vale = '5'")))
        Assert.Equal("6", Formularios.Vale_x_importe.n_vale.Text)
    End Sub

    ' Imprimir Factura: the invoice goes to the invoice printer the till keeps (the printer stand-in's
    ' queue PDF, 001_VelveNor/printer-setup.sh) with its number and customer; the printed page is read
    ' back from the file the queue writes (~/PDF/...job_N.pdf).
    <Fact>
    Public Sub V19_ImprimirFacturaEnLaImpresoraDeFacturas()
        Tienda()
        VelveNor.My.MySettings.Default.impresora_facturas = "PDF"
        Dim antes As Integer = UltimoTrabajo()
        EnLaTpv(Sub(t)
                    t.fam1.PerformClick()
                    t.art1.PerformClick()
                    Dialogo(Of crear_factura)(t, t.Button6, Sub(c)
                                                                c.N_CLI.Text = "Ana"
                                                                c.APE_CLI.Text = "Ruiz"
                                                                c.Button4.PerformClick()
                                                                c.Button5.PerformClick()
                                                            End Sub)
                End Sub)
        Assert.Equal(antes + 1, UltimoTrabajo())
        Dim texto As String = Impreso(antes)
        Assert.Contains("Ana Ruiz", texto)
        Assert.Contains(Formularios.crear_factura.n_fact.Text, texto)
    End Sub

    ' Salas: the pavilion and room picked in tpv_salas go with the ticket.
    <Fact>
    Public Sub V16_SalaDeLaTpvVaEnElTicket()
        Tienda()
        Sql("DELETE FROM comedores") : Sql("DELETE FROM salas")
        Sql("INSERT INTO comedores (ID, descripcion) VALUES (1, 'Pabellon A')")
        Sql("INSERT INTO salas (N_comedor, n_sala, descripcion) VALUES (1, '3', 'Sala Tres')")
        EnLaTpv(Sub(t)
                    Dialogo(Of tpv_salas)(t, t.Button14, Sub(s)
                                                             s.ComboBox1.SelectedIndex = 1
                                                             Dim m = s.GetType().GetMethod("DataGrid3_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                             m.Invoke(s, New Object() {s.DataGrid3, New DataGridViewCellEventArgs(0, 0)})
                                                         End Sub)
                    t.fam1.PerformClick()
                    t.art2.PerformClick()
                    t.accion_Cerrar_Ticket()
                End Sub)
        Assert.Equal("1", Valor("SELECT comedor FROM tickets"))
        Assert.Equal("3", Valor("SELECT sala FROM tickets"))
    End Sub

    ' Listado Facturas: the invoices of the chosen site in the dates, cancelled ones left out.
    <Fact>
    Public Sub V20_ListadoDeFacturasDelLocal()
        Tienda()
        Sql("INSERT INTO locales (ID, descripcion) VALUES (2, 'Local Norte')")
        Sql("INSERT INTO facturas (n_factura, local, fecha, importe, anulado) VALUES ('1', '1', CURDATE(), 10, 0), ('2', '2', CURDATE(), 20, 0), ('3', '1', CURDATE(), 30, 1)")
        Dim v As System.Data.DataView = Nothing
        Responder(Sub() F1().FacturasToolStripMenuItem.PerformClick(), Sub(d)
                                                                          Dim l = CType(d, list_fact)
                                                                          l.ComboBox1.SelectedIndex = 1
                                                                          l.fechalistados1.Text = Format(Now, "yyyy/MM/dd")
                                                                          l.fechalistados2.Text = Format(Now, "yyyy/MM/dd")
                                                                          l.Button1.PerformClick()
                                                                          v = CType(l.DataGrid4.DataSource, System.Data.DataView)
                                                                      End Sub)
        Assert.Equal(1, v.Count)
        Assert.Equal("1", v(0)("n_factura"))
    End Sub

    ' A top-up and a sale paid with the balance at the till: the analysis shows what was recharged,
    ' what was consumed and the balances left, and that they match.
    <Fact>
    Public Sub V20_AnalisisDeSaldosTrasRecargaYConsumo()
        Tienda()
        Sql("DELETE FROM usuarios")
        Sql("INSERT INTO usuarios (id, nombre, saldo) VALUES (7, 'Ana', 0)")
        EnLaTpv(Sub(t)
                    t.codcli.Text = "7" : t.ncli.Text = "Ana"
                    t.cantidad.Text = "50"
                    t.cont_rec()
                    t.Enabled = True
                    t.codcli.Text = "7" ' the till goes back to the cash customer after a top-up
                    t.fam1.PerformClick()
                    t.art1.PerformClick()
                    t.finalizar_pago_huella()
                End Sub)
        Assert.Equal(37.9, CDbl(Valor("SELECT saldo FROM usuarios WHERE id = 7")))
        Dim a As analisis_Saldos = Nothing
        Responder(Sub() F1().AnalisisSaldosRecargasConsumosToolStripMenuItem.PerformClick(), Sub(d)
                                                                                                a = CType(d, analisis_Saldos)
                                                                                                a.Button1.PerformClick()
                                                                                            End Sub)
        Assert.Equal(50.0, CDbl(a.impre.Text))
        Assert.Equal(12.1, CDbl(a.impcom.Text))
        Assert.Equal(37.9, CDbl(a.impsal.Text))
        Assert.Equal("¡¡ Perfecto !!", a.como.Text)
    End Sub

    ' A top-up of 12.5 typed at the till on a machine with comma decimals: the member's balance and
    ' the top-up ticket keep the cents.
    <Fact>
    Public Sub V20_RecargaConDecimalesGuardaLosCentimos()
        Tienda()
        Sql("DELETE FROM usuarios")
        Sql("INSERT INTO usuarios (id, nombre, saldo) VALUES (7, 'Ana', 0)")
        EnLaTpv(Sub(t)
                    t.codcli.Text = "7" : t.ncli.Text = "Ana"
                    t.cantidad.Text = "12.5"
                    t.cont_rec()
                End Sub)
        Assert.Equal(12.5, CDbl(Valor("SELECT saldo FROM usuarios WHERE id = 7")))
        Assert.Equal(12.5, CDbl(Valor("SELECT importe_total FROM tickets WHERE tipo = 'Recarga'")))
    End Sub

    ' Balances that don't add up to what was recharged less what was consumed are flagged.
    <Fact>
    Public Sub V20_AnalisisDeSaldosSenalaLoQueNoCuadra()
        Sql("DELETE FROM tickets") : Sql("DELETE FROM usuarios")
        Sql("INSERT INTO tickets (n_ticket, f_pago, tipo, importe_entregado_fp1, importe_total) VALUES ('1', 'Contado', 'Recarga', 50, 50), ('2', 'Tarjeta', 'Venta', 20, 20)")
        Sql("INSERT INTO usuarios (id, nombre, saldo) VALUES (7, 'Ana', 40)")
        Dim a As analisis_Saldos = Nothing
        Responder(Sub() F1().AnalisisSaldosRecargasConsumosToolStripMenuItem.PerformClick(), Sub(d)
                                                                                                a = CType(d, analisis_Saldos)
                                                                                                a.Button1.PerformClick()
                                                                                            End Sub)
        Assert.Equal(20.0, CDbl(a.impcom.Text))
        Assert.Equal(-10.0, CDbl(a.descu.Text))
        Assert.Equal("¡¡ Error en el redondeo de decimales !!", a.como.Text)
    End Sub

    ' A voucher with no valid-until date is neither printed nor saved.
    <Fact>
    Public Sub V19_ValeSinFechaNoSeGuarda()
        Tienda()
        Dim vistos As New List(Of String)
        EnLaTpv(Sub(t)
                    Dialogo(Of Vale_x_importe)(t, t.Button30, Sub(v)
                                                                  v.fechalistados2.Text = ""
                                                                  v.importe_vale.Text = "12"
                                                                  vistos = Responder(Sub() v.Button3.PerformClick())
                                                              End Sub)
                End Sub)
        Assert.Contains(vistos, Function(x) x.Contains("Introduzca Fecha Valido Hasta"))
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM vales")))
    End Sub

    ' Tarifas: an exception day for the till, one row per hour at the tariff chosen, listed by date
    ' and changed from the list.
    <Fact>
    Public Sub V21_ExcepcionDeTarifaDeLaTpv()
        Tienda()
        Sql("DELETE FROM excepciones")
        Dim fechas As Integer = -1
        Responder(Sub() F1().TarifasToolStripMenuItem.PerformClick(), Sub(d)
                                                                         Dim ta = CType(d, tarifas)
                                                                         ta.ComboBox49.SelectedIndex = 1
                                                                         ta.TextBox193.Text = "2026/12/24"
                                                                         ta.ComboBox385.SelectedIndex = 1
                                                                         ta.Button1.PerformClick()
                                                                         fechas = CType(ta.DataGridView1.DataSource, System.Data.DataView).Count
                                                                         ' Then the day picked in the list gets tariff 3 in its first hour.
                                                                         ta.GetType().GetMethod("DataGridView1_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ta, New Object() {ta.DataGridView1, New DataGridViewCellEventArgs(0, 0)})
                                                                         ta.ComboBox385.SelectedIndex = 2
                                                                         ta.Button2.PerformClick()
                                                                     End Sub)
        Assert.Equal(1, fechas)
        Assert.Equal(CLng(24), CLng(Valor("SELECT COUNT(*) FROM excepciones WHERE tpv = '1' AND fecha = '2026-12-24'")))
        Assert.Equal("3", Valor("SELECT tarifa FROM excepciones WHERE tramo_horario = '0'"))
    End Sub

    ' The exception day as the user fills it: the row of an hour, under the headings Tarifa, Familia and Dto.
    <Fact>
    Public Sub V21_ExcepcionCadaValorEnSuColumna()
        Tienda()
        Sql("DELETE FROM excepciones")
        Responder(Sub() F1().TarifasToolStripMenuItem.PerformClick(), Sub(d)
                                                                         Dim ta = CType(d, tarifas)
                                                                         ta.ComboBox49.SelectedIndex = 1 : ta.TextBox193.Text = "2026/12/31"
                                                                         CType(Casilla(ta, "03:00", "Tarifa"), ComboBox).SelectedIndex = 1
                                                                         CType(Casilla(ta, "03:00", "Familia"), ComboBox).SelectedIndex = 1
                                                                         Casilla(ta, "03:00", "Dto.").Text = "10"
                                                                         ta.Button1.PerformClick()
                                                                     End Sub)
        Assert.Equal("2 1 10", CStr(Valor("SELECT CONCAT_WS(' ', tarifa, familia, dto) FROM excepciones WHERE tramo_horario = '3'")))
    End Sub

    ' The box in the row labelled hora, under the nearest heading titulo above it.
    Private Function Casilla(ByVal ta As tarifas, ByVal hora As String, ByVal titulo As String) As Control
        Dim fila As Label = ta.Controls.OfType(Of Label).First(Function(l) l.Text = hora)
        Dim cab As Label = ta.Controls.OfType(Of Label).Where(Function(l) l.Text = titulo AndAlso l.Top < fila.Top AndAlso l.Left >= fila.Left).OrderBy(Function(l) fila.Top - l.Top + l.Left).First()
        Return ta.Controls.Cast(Of Control).First(Function(c) Not TypeOf c Is Label AndAlso c.Left = cab.Left AndAlso Math.Abs(c.Top - fila.Top) < 10)
    End Function

    ' Opciones: the till opened after saving reads them back (no seller identification: its
    ' Vendedor button is off; invoice mandatory).
    <Fact>
    Public Sub V21_OpcionesGuardadasLasLeeLaTpv()
        Dim vendedor As Boolean = True, obligatoria As String = ""
        Responder(Sub() F1().OpcionesToolStripMenuItem.PerformClick(), Sub(d)
                                                                          Dim o = CType(d, opciones)
                                                                          o.CheckBox3.Checked = True
                                                                          o.CheckBox5.Checked = True
                                                                          o.Button3.PerformClick()
                                                                      End Sub)
        EnLaTpv(Sub(t)
                    vendedor = t.Button7.Enabled
                    obligatoria = t.obli_factura.Text
                End Sub)
        Assert.False(vendedor)
        Assert.Equal("1", obligatoria)
    End Sub

    ' Invoice numbers go on as numbers past 9 (the column is text), and a ticket keeps its invoice.
    <Fact>
    Public Sub V19_NumeroDeFacturaSigueTrasElNueveYUnTicketConservaLaSuya()
        Sql("DELETE FROM facturas")
        Sql("INSERT INTO facturas (n_factura, ticket) VALUES ('9', '40'), ('10', '41')")
        Assert.Equal("11", F1().nueva_Factura("42"))
        Assert.Equal("11", F1().nueva_Factura("42"))
        Assert.Equal("10", F1().nueva_Factura("41"))
        Assert.Equal(CLng(3), CLng(Valor("SELECT COUNT(*) FROM facturas")))
    End Sub
End Class
