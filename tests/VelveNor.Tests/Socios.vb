' V4 Members (usuarios, altausuario, listusu, ALTA_USU_RFID_aCT) and V6 departments and sections,
' run from form1's menu "Usuarios" / "Departamentos" as a user runs them.
Public Class Socios
    Inherits Prueba

    ' Department 1 "Sala" with section 1 "Musculacion" and calendar 0007 "Invierno" (this year).
    Private Shared Sub Preparar()
        F1()
        Sql("INSERT INTO departamentos (id, descripcion) VALUES (1, 'Sala') ON DUPLICATE KEY UPDATE descripcion = 'Sala'")
        Sql("INSERT INTO secciones (id, seccion, ndepartamento) VALUES (1, 'Musculacion', '1') ON DUPLICATE KEY UPDATE seccion = 'Musculacion', ndepartamento = '1'")
        If Valor("SELECT COUNT(*) FROM listado_calendarios WHERE codigo_calendario = '0007'") = 0 Then
            Sql("INSERT INTO listado_calendarios (nombre_Calendario, codigo_calendario, ANO) VALUES ('Invierno', '0007', @p0)", CStr(Now.Year))
        End If
        VelveNor.My.MySettings.Default.Usar_calendario = True
        VelveNor.My.MySettings.Default.modifi_long_tarj = ""
        VelveNor.My.MySettings.Default.con_hex_alta = ""
    End Sub

    ' Usuarios opened from the menu; en_usuarios runs inside it, the windows it opens answered by respuesta.
    Private Shared Function EnUsuarios(ByVal en_usuarios As Action, Optional ByVal respuesta As Action(Of Form) = Nothing) As List(Of String)
        Dim vistos As New List(Of String)
        Responder(Sub() F1.AltaUsuariosToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                          If respuesta Is Nothing Then en_usuarios() Else vistos.AddRange(Responder(en_usuarios, respuesta))
                      End Sub)
        Return vistos
    End Function

    ' New member through Usuarios > Añadir > "Guardar Usuario"; returns the windows it showed.
    Private Shared Function Alta(ByVal nombre As String, ByVal dni As String, ByVal tarjeta As String, Optional ByVal tarjeta2 As String = "") As String
        Preparar()
        Dim a = Formularios.altausuario
        Dim dentro As New List(Of String)
        EnUsuarios(Sub() Formularios.Usuarios.Añadir.PerformClick(),
            Sub(dlg)
                If dlg IsNot a Then Exit Sub
                dentro.AddRange(Responder(Sub()
                    a.nombrealta.Text = nombre
                    a.apellidosalta.Text = "Ruiz"
                    a.dni.Text = dni
                    a.Ntarjeta.Text = tarjeta
                    a.ntarjeta2.Text = tarjeta2
                    a.departamentoALTA.SelectedIndex = 1
                    a.seccionalta.SelectedIndex = 1
                    a.calendario.SelectedItem = "Invierno"
                    a.Calendario_az1.SelectedItem = "Invierno"
                    a.az1.Checked = True
                    a.CheckBox1.Checked = True
                    a.fecha_hasta.Text = "2030-12-31"
                    a.Button4.PerformClick()
                End Sub))
            End Sub)
        Return String.Join(vbLf, dentro)
    End Function

    <Fact>
    Public Sub V4_AltaDeSocioConCalendarioDeZonaDesdeElMenu()
        Alta("Ana", "11111111A", "123456")
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM usuarios WHERE nombre = 'Ana' AND dni = '11111111A' AND tarjeta = '123456' AND departamento = '1' AND seccion = '1' AND horario = '0007' AND az1 = 1 AND hz1 = '0007' AND activo = 1 AND fecha_limite = '2030-12-31'")))
    End Sub

    ' With no calendar for this year or the next (a new database, or the year just turned), Añadir
    ' still opens the new member's window, on the placeholder calendar.
    <Fact>
    Public Sub V4_AltaSinCalendarioDelAñoAbreLaVentana()
        Preparar()
        Sql("UPDATE listado_calendarios SET ANO = CONCAT('-', ANO) WHERE ANO IN (@p0, @p1)", CStr(Now.Year), CStr(Now.Year + 1))
        Try
            Dim a = Formularios.altausuario
            Dim calendario As String = Nothing
            EnUsuarios(Sub() Formularios.Usuarios.Añadir.PerformClick(), Sub(dlg) If dlg Is a Then calendario = a.calendario.Text)
            Assert.Equal("Seleccione Calendario", calendario)
        Finally
            Sql("UPDATE listado_calendarios SET ANO = SUBSTRING(ANO, 2) WHERE ANO LIKE '-%'")
        End Try
    End Sub

    <Fact>
    Public Sub V4_AltaRechazaTarjetaRepetida()
        Alta("Bea", "22222222B", "555000")
        Dim textos = Alta("Bea bis", "22222222X", "555000")
        Assert.Contains("Ya existe un cliente con ese Nº de Tarjeta", textos)
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM usuarios WHERE nombre = 'Bea bis'")))
    End Sub

    <Fact>
    Public Sub V4_AltaRechazaTarjeta2QueYaEsTarjetaDeOtro()
        Alta("Cris", "33333333C", "777000")
        Dim textos = Alta("Cris bis", "33333333X", "777001", "777000")
        Assert.Contains("Ya existe un cliente con ese Nº de Tarjeta 2", textos)
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM usuarios WHERE nombre = 'Cris bis'")))
    End Sub

    <Fact>
    Public Sub V4_AltaRechazaDniRepetido()
        Alta("Dani", "44444444D", "888000")
        Dim textos = Alta("Dani bis", "44444444D", "888001")
        Assert.Contains("Ya existe un cliente con ese DNI / CIF / NIF", textos)
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM usuarios WHERE nombre = 'Dani bis'")))
    End Sub

    <Fact>
    Public Sub V4_AltaSinSeccionNoSeGuarda()
        Preparar()
        Dim a = Formularios.altausuario
        Dim textos As New List(Of String)
        EnUsuarios(Sub() Formularios.Usuarios.Añadir.PerformClick(),
            Sub(dlg)
                If dlg IsNot a Then Exit Sub
                textos.AddRange(Responder(Sub()
                    a.nombrealta.Text = "Eva V4"
                    a.departamentoALTA.SelectedIndex = 1
                    a.seccionalta.SelectedIndex = 0
                    a.Button4.PerformClick()
                End Sub))
            End Sub)
        Assert.Contains("Seleccione Seccion", String.Join(vbLf, textos))
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM usuarios WHERE nombre = 'Eva V4'")))
    End Sub

    ' "Guardar Usuario" saves as Button4 does, without the course dialog: the section list opens with
    ' the chosen department's, the finger taken on the USB reader is saved, no photo leaves no file name.
    <Fact>
    Public Sub V4_GuardarUsuarioConHuellaSinCurso()
        Preparar()
        Sql("INSERT INTO secciones (id, seccion, ndepartamento) VALUES (902, 'Otra V4', '2') ON DUPLICATE KEY UPDATE ndepartamento = '2'")
        Dim plantilla As String = String.Concat(Enumerable.Repeat("5A", 404))
        Dim a = Formularios.altausuario
        Dim secciones As List(Of String) = Nothing
        Dim dentro As New List(Of String)
        EnUsuarios(Sub() Formularios.Usuarios.Añadir.PerformClick(),
            Sub(dlg)
                If dlg IsNot a Then Exit Sub
                secciones = a.seccionalta.Items.Cast(Of Object).Select(Function(x) CStr(x)).ToList()
                IO.File.WriteAllText(IO.Path.Combine(IO.Path.GetTempPath(), "NBioBSP.finger"), plantilla)
                dentro.AddRange(Responder(Sub()
                    a.nombrealta.Text = "Olga"
                    a.apellidosalta.Text = "Ruiz"
                    a.seccionalta.SelectedIndex = 1
                    a.calendario.SelectedItem = "Invierno"
                    a.fecha_hasta.Text = "2030-12-31"
                    a.Button1.PerformClick()
                    a.Button2.PerformClick()
                End Sub))
            End Sub)
        Assert.Equal({"Escoja Seccion", "1 - Musculacion"}, secciones)
        Assert.DoesNotContain(dentro, Function(v) v.Contains("Apuntar usuario a curso"))
        Assert.Equal(plantilla & "||1", Valor("SELECT CONCAT(CAST(UserFIR AS CHAR), '|', filename, '|', seccion) FROM usuarios WHERE nombre = 'Olga'"))
    End Sub

    ' The photo taken with "Webcam" (Captura_WebCam) is stored as its file holds it, byte for byte.
    <Fact>
    Public Sub V4_FotoDeLaWebcamSeGuardaTalCual()
        Preparar()
        Dim a = Formularios.altausuario
        Dim foto As String = ""
        EnUsuarios(Sub() Formularios.Usuarios.Añadir.PerformClick(),
            Sub(dlg)
                If TypeOf dlg Is Captura_WebCam Then CType(dlg, Captura_WebCam).Button1.PerformClick()
                If dlg IsNot a Then Exit Sub
                a.nombrealta.Text = "Fotina"
                a.apellidosalta.Text = "Ruiz"
                a.departamentoALTA.SelectedIndex = 1
                a.seccionalta.SelectedIndex = 1
                a.calendario.SelectedItem = "Invierno"
                a.fecha_hasta.Text = "2030-12-31"
                a.Button11.PerformClick()
                foto = a.nom2.Text
                a.Button2.PerformClick()
            End Sub)
        Assert.Equal(IO.File.ReadAllBytes(foto), CType(Valor("SELECT imagen FROM usuarios WHERE nombre = 'Fotina'"), Byte()))
    End Sub

    <Fact>
    Public Sub V4_CancelarAltaSaleSinGuardar()
        Preparar()
        Dim a = Formularios.altausuario
        Dim abierta As Boolean = True
        EnUsuarios(Sub() Formularios.Usuarios.Añadir.PerformClick(),
            Sub(dlg)
                If dlg IsNot a Then Exit Sub
                a.nombrealta.Text = "Pia"
                a.seccionalta.SelectedIndex = 1
                a.fecha_hasta.Text = "2030-12-31"
                a.Button3.PerformClick()
                abierta = a.Visible
            End Sub)
        Assert.False(abierta)
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM usuarios WHERE nombre = 'Pia'")))
    End Sub

    <Fact>
    Public Sub V4_BuscarFiltraPorNombreYPorInactivos()
        Preparar()
        Sql("INSERT INTO usuarios (nombre, apellidos, activo) VALUES ('Fede', 'Zamora', 1), ('Fede', 'Baja', 0)")
        Dim u = Formularios.Usuarios
        Dim filas = Function() u.DataGrid4.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("apellidos").Value)).ToList()
        Dim activos, todos, inactivos As List(Of String)
        EnUsuarios(Sub()
                       u.CheckBox1.Checked = False : u.CheckBox3.Checked = False
                       u.que.Text = "Fede"
                       activos = filas()
                       u.CheckBox1.Checked = True
                       todos = filas()
                       u.CheckBox3.Checked = True
                       inactivos = filas()
                       u.CheckBox1.Checked = False : u.CheckBox3.Checked = False
                   End Sub)
        Assert.Equal({"Zamora"}, activos)
        Assert.Equal({"Baja", "Zamora"}, todos.OrderBy(Function(x) x))
        Assert.Equal({"Baja"}, inactivos)
    End Sub

    ' Search, pick the row, Modificar: listusu loads the member; Guardar writes the change.
    <Fact>
    Public Sub V4_ModificarSocioDesdeLaLista()
        Alta("Gema", "55555555G", "990000")
        Dim u = Formularios.Usuarios
        Dim l = Formularios.listusu
        Dim cargado As String = Nothing
        Dim textos = EnUsuarios(Sub()
                                    u.CheckBox1.Checked = False : u.CheckBox3.Checked = False
                                    u.que.Text = "Gema"
                                    ClicCelda(u.DataGrid4, 0)
                                    u.Modificar.PerformClick()
                                End Sub,
                                Sub(dlg)
                                        If dlg IsNot l Then Exit Sub
                                        Esperar(Function() l.nombre.Text = "Gema")
                                        cargado = l.dni.Text
                                        l.apellidos.Text = "Soler"
                                        Responder(Sub() l.guar.PerformClick())
                                    End Sub)
        Assert.Equal("55555555G", cargado)
        Assert.Equal("Soler", Valor("SELECT apellidos FROM usuarios WHERE dni = '55555555G'"))
    End Sub

    ' listusu saves the department and the section (from the department's own list) by their ids,
    ' as Guardaralta does and fichemp filters.
    <Fact>
    Public Sub V4_ModificarSocioGuardaDepartamentoYSeccionPorSuId()
        Sql("INSERT INTO departamentos (id, descripcion) VALUES (40, 'Spa') ON DUPLICATE KEY UPDATE descripcion = 'Spa'")
        Sql("INSERT INTO secciones (id, seccion, ndepartamento) VALUES (940, 'Sauna', '40') ON DUPLICATE KEY UPDATE ndepartamento = '40'")
        Alta("Rita", "77777777R", "991000")
        Dim u = Formularios.Usuarios
        Dim l = Formularios.listusu
        EnUsuarios(Sub()
                       u.CheckBox1.Checked = False : u.CheckBox3.Checked = False
                       u.que.Text = "Rita"
                       ClicCelda(u.DataGrid4, 0)
                       u.Modificar.PerformClick()
                   End Sub,
                   Sub(dlg)
                       If dlg IsNot l Then Exit Sub
                       Esperar(Function() l.nombre.Text = "Rita")
                       l.departamento.SelectedIndex = l.departamento.FindString("40 - ")
                       l.seccion.SelectedIndex = l.seccion.FindString("940 - ")
                       Responder(Sub() l.guar.PerformClick())
                   End Sub)
        Assert.Equal("40|940", Valor("SELECT CONCAT(departamento, '|', seccion) FROM usuarios WHERE dni = '77777777R'"))
    End Sub

    <Fact>
    Public Sub V4_EliminarSocioTrasConfirmar()
        Preparar()
        Sql("INSERT INTO usuarios (nombre, apellidos, activo) VALUES ('Hugo', 'Borrable', 1), ('Hugo', 'Quedo', 1)")
        Dim u = Formularios.Usuarios
        Dim fila = Function(ap As String) u.DataGrid4.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("apellidos").Value) = ap).Index
        EnUsuarios(Sub()
                       u.CheckBox1.Checked = False : u.CheckBox3.Checked = False
                       u.que.Text = "Hugo"
                       ClicCelda(u.DataGrid4, fila("Quedo"))
                       Responder(Sub() u.Button3.PerformClick(), Sub(dlg) Pulsar(dlg, "No"))
                       ClicCelda(u.DataGrid4, fila("Borrable"))
                       Responder(Sub() u.Button3.PerformClick(), Sub(dlg) Pulsar(dlg, "Yes"))
                   End Sub)
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM usuarios WHERE apellidos = 'Borrable'")))
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM usuarios WHERE apellidos = 'Quedo'")))
    End Sub

    <Fact>
    Public Sub V4_ExportarLaListaAExcel()
        Preparar()
        Sql("INSERT INTO usuarios (nombre, apellidos, activo) VALUES ('Ines', 'Exportada', 1)")
        Dim u = Formularios.Usuarios
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "socios_g2.csv")
        IO.File.Delete(archivo)
        Dim ventana As Form = Nothing
        EnUsuarios(Sub()
                       u.que.Text = "Ines"
                       u.Button6.PerformClick()
                   End Sub, Sub(dlg)
                                ventana = dlg
                                NombreDeArchivo(dlg, archivo)
                            End Sub)
        ventana.Dispose() ' Mono's file dialog window, left to the finalizer, fails at exit
        Assert.Contains("Ines;Exportada", IO.File.ReadAllText(archivo))
    End Sub

    <Fact>
    Public Sub V4_ImportarDesdeExcel()
        Preparar()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "importar_g2.csv")
        IO.File.WriteAllText(archivo, "nombre;apellidos;dni;telefono;email" & vbLf & "Juan;Importado;66666666J;600000000;j@x.es" & vbLf)
        Dim i = Formularios.Importar_desde_excel
        EnUsuarios(Sub() Formularios.Usuarios.Button5.PerformClick(),
                   Sub(dlg)
                           i.TextBox1.Text = archivo
                           i.Button1.PerformClick()
                       End Sub)
        Assert.Equal("Importado", Valor("SELECT apellidos FROM usuarios WHERE dni = '66666666J' AND activo = 1"))
    End Sub

    ' Nothing in the program opens ALTA_USU_RFID_aCT; it is run here as form1 leaves it (depa filled).
    <Fact>
    Public Sub V4_AltaRapidaDeTagRFID()
        Preparar()
        Dim r = Formularios.ALTA_USU_RFID_aCT
        F1.llenardepartamentos()
        Responder(Sub() r.ShowDialog(), Sub(dlg)
                                              r.ID.Text = "9001"
                                              r.Nombre.Text = "Furgoneta"
                                              r.apellidos.Text = "Reparto SL"
                                              r.dni.Text = "1234ABC"
                                              r.tarjeta.Text = "00A1B2C3D4E5F601"
                                              r.RadioButton2.Checked = True
                                              r.depa.SelectedIndex = 1
                                              r.secc.SelectedIndex = 1
                                              r.Button1.PerformClick()
                                          End Sub)
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM usuarios WHERE id = 9001 AND tarjeta = '00A1B2C3D4E5F601' AND clase = 2 AND departamento = '1' AND seccion = '1' AND activo = 1")))
    End Sub

    <Fact>
    Public Sub V6_DepartamentosDesdeElMenu()
        F1()
        Sql("INSERT INTO departamentos (descripcion) VALUES ('Almacen')")
        Dim d = Formularios.departamentos
        Dim alAbrir As New List(Of String)
        Responder(Sub() F1.DepartamentoToolStripMenuItem.PerformClick(),
            Sub(dlg)
                alAbrir.AddRange(d.DataGrid2.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)))
                d.descdepartamento.Text = "Recepcion"
                d.Button1.PerformClick()
                ClicCelda(d.DataGrid2, d.DataGrid2.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "Recepcion").Index)
                d.descdepartamenton.Text = "Recepcion Norte"
                d.guardep.PerformClick()
            End Sub)
        Assert.Contains("Almacen", alAbrir)
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM departamentos WHERE descripcion = 'Recepcion Norte'")))
    End Sub

    <Fact>
    Public Sub V6_SeccionesDesdeElMenu()
        F1()
        Sql("INSERT INTO departamentos (descripcion) VALUES ('Piscina')")
        Dim dep As String = CStr(Valor("SELECT MAX(id) FROM departamentos WHERE descripcion = 'Piscina'"))
        Dim s = Formularios.secciones
        Responder(Sub() F1.SeccionesToolStripMenuItem1.PerformClick(),
            Sub(dlg)
                s.depsec.SelectedIndex = s.depsec.FindString(dep & " - ")
                s.descseccion.Text = "Natacion"
                s.Button1.PerformClick()
                ClicCelda(s.DataGrid3, s.DataGrid3.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("seccion").Value) = "Natacion").Index)
                Assert.Equal(dep & " - Piscina", s.depsecn.Text)
                s.descseccionn.Text = "Natacion Libre"
                s.guarsec.PerformClick()
            End Sub)
        Assert.Equal(dep, Valor("SELECT ndepartamento FROM secciones WHERE seccion = 'Natacion Libre'"))
    End Sub

    <Fact>
    Public Sub V6_SeccionSinDepartamentoNoSeGuarda()
        F1()
        Dim s = Formularios.secciones
        Dim textos As New List(Of String)
        Responder(Sub() F1.SeccionesToolStripMenuItem1.PerformClick(),
            Sub(dlg)
                s.depsec.SelectedIndex = 0
                s.descseccion.Text = "Huerfana"
                textos.AddRange(Responder(Sub() s.Button1.PerformClick()))
            End Sub)
        Assert.Contains("Escoja Departamento e introduzca Descripcion", String.Join(vbLf, textos))
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM secciones WHERE seccion = 'Huerfana'")))
    End Sub

    ' ---- How a user's hand is played here ----

    ' A click on a grid row, as the user makes it (CellClick with that row).
    Private Shared Sub ClicCelda(ByVal grid As DataGridView, ByVal fila As Integer)
        Programa.Pulsar(grid, "OnCellClick", New DataGridViewCellEventArgs(0, fila))
    End Sub

    ' Clicks the button of a message box whose caption is texto, if it has one.
    Private Shared Sub Pulsar(ByVal dlg As Form, ByVal texto As String)
        Dim boton = Todos(dlg).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = texto)
        If boton IsNot Nothing Then boton.PerformClick()
    End Sub

    ' Types a file name into a file dialog and accepts it.
    Private Shared Sub NombreDeArchivo(ByVal dlg As Form, ByVal ruta As String)
        Dim c = Todos(dlg)
        c.OfType(Of ComboBox).First(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown).Text = ruta
        c.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save" Or b.Text.Replace("&", "") = "Open").PerformClick()
    End Sub

    Private Shared Function Todos(ByVal c As Control) As List(Of Control)
        Dim l As New List(Of Control)
        For Each h As Control In c.Controls
            l.Add(h)
            l.AddRange(Todos(h))
        Next
        Return l
    End Function

    ' Lets the window's timers run until cond holds (at most 5 s).
    Private Shared Sub Esperar(ByVal cond As Func(Of Boolean))
        Dim fin As Date = Now.AddSeconds(5)
        While Not cond() And Now < fin
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub
End Class
