' Printing: V25 the kiosk's paid pass ticket, V13 temporary code tickets, V23 the member card;
' V18 enrolment from the till (Apuntase_a_curso) and the direct-debit course listing; V12 the calendar.
' The printer is the stand-in queue "PDF" (001_VelveNor/printer-setup.sh), the default printer:
' a page printed is a new job on that queue.
Public Class Impresion
    Inherits Prueba

    ' Pass type sold as temporary codes; returns its id.
    Private Shared Function TipoDeCodigo(ByVal desc As String, ByVal limite As String) As String
        Sql("INSERT INTO Tipos_Codigos_de_Acceso_Temporales (descripcion, precio, tipo_limite, valor_limite, puerta, calendario_horario, Maximos_digitos_codigo) VALUES (@p0, 5, @p1, '1', '1', '0', '10')", desc, limite)
        Return Valor("SELECT MAX(id) FROM Tipos_Codigos_de_Acceso_Temporales").ToString
    End Function

    <Fact>
    Public Sub V25_PaseTemporalPagadoEnElKioskoImprimeSuCodigo()
        F1()
        Dim tipo As String = TipoDeCodigo("Dia kiosko", "Dias")
        EnElKiosko(Formularios.Kiosko_inicio.Button2)
        Dim c As Kiosko_Comprar_Codigo_Acceso_Temporal = Formularios.Kiosko_Comprar_Codigo_Acceso_Temporal
        c.ListBox1.SelectedIndex = c.ListBox1.FindString(tipo & " ")
        c.Button4.PerformClick()
        Dim antes As Integer = UltimoTrabajo()
        ' As the payment page does once paid: the kiosk prints the code's ticket and says done.
        Sql("UPDATE Codigos_de_Acceso_Temporales_a_pagar_por_webs SET pagado = 1 WHERE id = @p0", Formularios.Kiosko_Navegador.NOP.Text)
        Dim fin As Date = Now.AddSeconds(10)
        While Not Formularios.Kiosko_operacion_realizada.Visible AndAlso Now < fin
            Application.DoEvents()
        End While
        Assert.True(Formularios.Kiosko_operacion_realizada.Visible)
        Assert.Equal(antes + 1, UltimoTrabajo())
        Dim ticket As String = Impreso(antes)
        Assert.Contains(c.el_codigo, ticket)
        Assert.Contains("Valido para: 1 Dias", ticket)
        Formularios.Kiosko_operacion_realizada.Hide()
    End Sub

    <Fact>
    Public Sub V13_CrearEImprimirImprimeUnTicketPorCodigo()
        Dim tipo As String = TipoDeCodigo("Bono tpv", "Pases")
        Dim antes As Integer = UltimoTrabajo()
        Dim cultura As Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            Responder(Sub() Pulsar(Formularios.tpv.Button33),
                      Sub(d)
                          With Formularios.Crear_codigos_de_acceso_temporal
                              .ListBox1.SelectedIndex = .ListBox1.FindString(tipo & " ")
                              .Button9.PerformClick()
                              .Button3.PerformClick()
                          End With
                      End Sub)
        Finally
            Thread.CurrentThread.CurrentCulture = cultura
        End Try
        Dim codigos = Formularios.Crear_codigos_de_acceso_temporal.ListBox2.Items.Cast(Of String).ToList()
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM Codigos_de_Acceso_Temporales WHERE fecha = CURDATE() AND tipo_limite = 'Pases'")))
        Assert.Equal(antes + 2, UltimoTrabajo())
        Dim tickets As String = Impreso(antes)
        Assert.Contains(codigos(codigos.Count - 2), tickets)
        Assert.Contains(codigos(codigos.Count - 1), tickets)
    End Sub

    <Fact>
    Public Sub V23_ImpresoraElegidaEnElDisenoImprimeLaTarjetaDePrueba()
        Dim f As form1 = F1()
        Dim d As dise_tarj2 = Formularios.dise_tarj2
        Dim antes As Integer = 0
        Responder(Sub() f.TarjetaDeusuariosToolStripMenuItem.PerformClick(),
                  Sub(v)
                      If v Is d Then
                          Responder(Sub() d.ToolStripButton4.PerformClick(), Sub(p) p.AcceptButton.PerformClick())
                          antes = UltimoTrabajo()
                          d.ToolStripButton3.PerformClick()
                          d.Hide()
                      End If
                  End Sub)
        Assert.Equal("PDF", VelveNor.My.MySettings.Default.impresora)
        Assert.Equal("PDF", d.impre.Text)
        Assert.Equal(antes + 1, UltimoTrabajo())
    End Sub

    ' The member's card (altausuario, "Imprimir tarjeta") goes to the printer chosen in the card design
    ' and shows the fields the design makes visible; with none chosen it asks for one and prints nothing.
    <Fact>
    Public Sub V23_TarjetaDelSocioSoloSeImprimeEnLaImpresoraElegida()
        F1()
        Dim a As altausuario = Formularios.altausuario
        a.nombrealta.Text = "Vera"
        Dim antes As Integer = UltimoTrabajo()
        VelveNor.My.MySettings.Default.impresora = ""
        Assert.Contains(Responder(Sub() Pulsar(a.dd)), Function(v) v.Contains("primero seleccione impresora"))
        Assert.Equal(antes, UltimoTrabajo())
        With VelveNor.My.MySettings.Default
            .impresora = "PDF"
            .visi_nom = True : .t_fuen_nom = "Arial" : .tama_fuen_nom = "12" : .nom_x = "10" : .nom_y = "10"
        End With
        Assert.Empty(Responder(Sub() Pulsar(a.dd)))
        Assert.Contains("Vera", Impreso(antes))
    End Sub

    ' A fresh install's card: Nombre and Apellidos ticked in the card design, its positions
    ' saved and the printer chosen there, nothing else: the member's card prints both, in the shipped fonts.
    <Fact>
    Public Sub V4_TarjetaConNombreYApellidosMarcadosLosImprime()
        Dim f As form1 = F1()
        Dim d As dise_tarj2 = Formularios.dise_tarj2
        Responder(Sub() f.TarjetaDeusuariosToolStripMenuItem.PerformClick(),
                  Sub(v)
                      If v IsNot d Then Exit Sub
                      d.ToolStripMenuItem2.PerformClick()
                      d.ToolStripMenuItem1.PerformClick()
                      Responder(Sub() d.ToolStripButton4.PerformClick(), Sub(p) p.AcceptButton.PerformClick())
                      d.ToolStripButton1.PerformClick()
                      d.Hide()
                  End Sub)
        Dim a As altausuario = Formularios.altausuario
        a.nombrealta.Text = "Vera"
        a.apellidosalta.Text = "Lago Ruiz"
        Dim antes As Integer = UltimoTrabajo()
        Assert.Empty(Responder(Sub() Pulsar(a.dd)))
        Dim tarjeta As String = Impreso(antes)
        Assert.Contains("Vera", tarjeta)
        Assert.Contains("Lago Ruiz", tarjeta)
    End Sub

    ' The design's "Imprimir Prueba" prints the card as the designer shows it: Nombre, ticked and set at
    ' (100, 90), comes out there, dark on the card (the page drawn at 96 dpi: the card from its top left corner,
    ' pixel for pixel); under Mono the panel's own copy lacked its fields.
    <Fact>
    Public Sub V23_ImprimirPruebaMuestraLosCamposDondeElDiseno()
        Dim f As form1 = F1()
        Dim d As dise_tarj2 = Formularios.dise_tarj2
        Dim antes As Integer = 0
        Dim campo As Drawing.Rectangle
        Responder(Sub() f.TarjetaDeusuariosToolStripMenuItem.PerformClick(),
                  Sub(v)
                      If v IsNot d Then Exit Sub
                      d.ToolStripMenuItem2.PerformClick()
                      d.ToolStripTextBox1.Text = "100" : d.ToolStripTextBox2.Text = "90"
                      d.EstablecerToolStripMenuItem6.PerformClick()
                      campo = d.Nombre.Bounds
                      antes = UltimoTrabajo()
                      d.ToolStripButton3.PerformClick()
                      d.Hide()
                  End Sub)
        Impreso(antes)
        Dim png As String = IO.Path.GetTempFileName()
        Ejecutar("gs", "-q -sDEVICE=png16m -r96 -o " & png & " " & IO.Directory.GetFiles(IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "*job_" & (antes + 1) & ".pdf")(0))
        Using pagina As New Drawing.Bitmap(png)
            Assert.Contains((From y In Enumerable.Range(campo.Top, campo.Height) From x In Enumerable.Range(campo.Left, campo.Width) Select p = pagina.GetPixel(x, y)), Function(c As Drawing.Color) c.GetBrightness() < 0.3)
        End Using
        IO.File.Delete(png)
    End Sub

    ' The member shown in listusu (Usuarios > Modificar): "Imprimir Hoja de Alta" prints the sheet (and,
    ' with no conditions file set, nothing else), "Imprimir Tarjeta" the card, as altausuario does.
    <Fact>
    Public Sub V4_FichaDelSocioImprimeSuHojaDeAltaYSuTarjeta()
        F1()
        Sql("INSERT INTO usuarios (nombre, apellidos, dni, activo, fechaalta, fecha_limite, departamento, seccion, horario) VALUES ('Nora', 'Impresa', '12121212N', 1, CURDATE(), CURDATE(), '0', '0', '0')")
        With VelveNor.My.MySettings.Default
            .impresora = "PDF"
            .visi_nom = True : .t_fuen_nom = "Arial" : .tama_fuen_nom = "12" : .nom_x = "10" : .nom_y = "10"
        End With
        Formularios.opciones.ruta_anexo.Text = ""
        Dim antes, hoja As Integer
        Dim vistos As New List(Of String)
        EnLaFichaDelSocio("Nora", "Nora", Sub(l)
                                              antes = UltimoTrabajo()
                                              vistos.AddRange(Responder(Sub() l.Button10.PerformClick()))
                                              hoja = UltimoTrabajo()
                                              vistos.AddRange(Responder(Sub() l.boton.PerformClick()))
                                          End Sub)
        Assert.Empty(vistos)
        Assert.Equal(antes + 1, hoja)
        Dim hojas As String = Impreso(antes)
        Assert.Contains("Hoja de alta de Usuario", hojas)
        Assert.Contains("Nora Impresa con DNI 12121212N", hojas)
        Assert.Equal(hoja + 1, UltimoTrabajo())
    End Sub

    ' "Imprimir Hoja de Alta" with a conditions file set that is no longer there: the sheet is
    ' printed and nothing fails after it.
    <Fact>
    Public Sub V4_HojaDeAltaConCondicionesQueYaNoEstanSeImprime()
        F1()
        Sql("INSERT INTO usuarios (nombre, apellidos, dni, activo, fechaalta, fecha_limite, departamento, seccion, horario) VALUES ('Ana', 'Anexo', '34343434A', 1, CURDATE(), CURDATE(), '0', '0', '0')")
        VelveNor.My.MySettings.Default.impresora = "PDF"
        Formularios.opciones.ruta_anexo.Text = IO.Path.Combine(IO.Path.GetTempPath(), "condiciones_borradas.pdf")
        Dim antes As Integer
        Dim vistos As New List(Of String)
        Try
            EnLaFichaDelSocio("Ana", "Ana", Sub(l)
                                                antes = UltimoTrabajo()
                                                vistos.AddRange(Responder(Sub() l.Button10.PerformClick()))
                                            End Sub)
        Finally
            Formularios.opciones.ruta_anexo.Text = ""
        End Try
        Assert.Empty(vistos)
        Assert.Contains("Ana Anexo con DNI 34343434A", Impreso(antes))
    End Sub

    ' Member nombre (expiry today) enrolled from the till (Apuntase_a_curso, on a Spanish desk) in a
    ' new 30-day course type costing 40; returns the member's id and the course type.
    Private Shared Function ApuntarseDesdeLaTpv(ByVal nombre As String, ByVal curso As String) As String()
        F1()
        Sql("INSERT INTO tipos_de_cursos (descripcion, precio, dias) VALUES (@p0, 40, 30)", curso)
        Dim tipo As String = Valor("SELECT MAX(id) FROM tipos_de_cursos").ToString
        Sql("INSERT INTO usuarios (nombre, apellidos, activo, fechaalta, fecha_limite, departamento, seccion, horario) VALUES (@p0, 'Prueba', 1, CURDATE(), CURDATE(), '0', '0', '0')", nombre)
        Dim id As String = Valor("SELECT MAX(id) FROM usuarios").ToString
        Dim cultura As Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            Contestar(Of Apuntase_a_curso)(Sub() Pulsar(Formularios.tpv.Button20),
                      Sub(a)
                          a.que.Text = nombre
                          a.Button4.PerformClick()
                          GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(a.DataGrid1, {New DataGridViewCellEventArgs(0, 0)})
                          a.CURSO.SelectedIndex = a.CURSO.FindString(tipo & " ")
                          a.Button1.PerformClick()
                      End Sub)
        Finally
            Thread.CurrentThread.CurrentCulture = cultura
        End Try
        Return {id, tipo}
    End Function

    <Fact>
    Public Sub V18_ApuntarseACursoDesdeLaTpvLoCobraEnElTicket()
        Dim apuntado As String() = ApuntarseDesdeLaTpv("Teo", "Natacion")
        Dim id As String = apuntado(0), tipo As String = apuntado(1)
        Assert.Equal(40.0, CDbl(Valor("SELECT precio_curso FROM cursos WHERE id_usuario = @p0 AND id_Curso = @p1 AND Fecha_desde = CURDATE() AND FECHA_HASTA = CURDATE() + INTERVAL 30 DAY", id, tipo)))
        Assert.Contains(Formularios.tpv.DataGridView1.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(0).Value) = "Curso_" & tipo)
        Assert.Equal(id, Formularios.tpv.codcli.Text)
    End Sub

    ' With the member's expiry kept up to date by the courses, the 30-day course moves it to its end.
    <Fact>
    Public Sub V18_CursoDesdeLaTpvAlargaLaBajaDelSocio()
        Dim antes As String = VelveNor.My.MySettings.Default.auto_actualizar_fecha_baja
        VelveNor.My.MySettings.Default.auto_actualizar_fecha_baja = "1"
        Try
            Dim id As String = ApuntarseDesdeLaTpv("Leo", "Aquagym")(0)
            Assert.Equal(Today.AddDays(30), CDate(Valor("SELECT fecha_limite FROM usuarios WHERE id = @p0", id)))
        Finally
            VelveNor.My.MySettings.Default.auto_actualizar_fecha_baja = antes
        End Try
    End Sub
    ' Listado de Cursos / Abonos, "Imprimir Domiciliaciones": one block per member with courses in the
    ' dates (the course, then the member's name and account, then the total) goes to the printer.
    <Fact>
    Public Sub V18_ImprimirDomiciliacionesImprimeLosCursosDeCadaSocio()
        F1()
        Sql("INSERT INTO usuarios (nombre, apellidos, activo, fechaalta, fecha_limite, departamento, seccion, horario) VALUES ('Irene', 'Domiciliada', 1, CURDATE(), CURDATE(), '0', '0', '0')")
        Sql("INSERT INTO cursos (Fecha_desde, FECHA_HASTA, id_Curso, renovar, pagado, id_usuario, tipo_Curso, precio_curso) VALUES (CURDATE(), CURDATE(), 1, '1', '0', @p0, 'Aquagym', 25)", Valor("SELECT MAX(id) FROM usuarios"))
        Dim antes As Integer = UltimoTrabajo()
        Responder(Sub() F1.ListadoDeCursosAbonosToolStripMenuItem.PerformClick(),
                  Sub(d) If TypeOf d Is Listado_de_Cursos_Abonos Then Formularios.Listado_de_Cursos_Abonos.Button2.PerformClick())
        Dim listado As String = Impreso(antes)
        Assert.Contains("Listado de Cursos / Abonos", listado)
        Assert.Contains("Aquagym", listado)
        Assert.Contains("Usuario : Irene Domiciliada", listado)
        Assert.Contains("Total Usuario", listado)
    End Sub

    ' Calendario Laboral / Acceso, "Imprimir Calendario" on the calendar chosen: a page headed with its
    ' code and name.
    <Fact>
    Public Sub V12_ImprimirCalendarioImprimeElElegido()
        F1().HorariosToolStripMenuItem1.Enabled = True
        Dim antes As Integer = 0
        Dim cabecera As String = ""
        Contestar(Of Calendario_Laboral)(Sub() F1().CalendariosPruebasToolStripMenuItem.PerformClick(),
                  Sub(c) Responder(Sub() c.Button13.PerformClick(),
                                   Sub(g)
                                       Formularios.Guardar_como_Nuevo_Calendario.calendario.Text = "Impreso V12"
                                       Formularios.Guardar_como_Nuevo_Calendario.año_Calendario.Text = "2016"
                                       Responder(Sub() Formularios.Guardar_como_Nuevo_Calendario.Button1.PerformClick())
                                   End Sub))
        Contestar(Of Calendario_Laboral)(Sub() F1().CalendariosPruebasToolStripMenuItem.PerformClick(),
                  Sub(c)
                      c.calendario.SelectedItem = "Impreso V12"
                      Dim fin As Date = Now.AddSeconds(10)
                      While c.Timer1.Enabled AndAlso Now < fin
                          Application.DoEvents()
                      End While
                      cabecera = c.cod_calendario.Text & " Impreso V12"
                      antes = UltimoTrabajo()
                      c.Button14.PerformClick()
                  End Sub)
        Assert.Contains(cabecera, Impreso(antes))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM notificaciones WHERE Notificacion LIKE 'Impreso calendario %Impreso V12%'")))
    End Sub
End Class
