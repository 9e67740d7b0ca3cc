' Menu handlers of the main form that prepare and open the program's other forms. Most handlers
' follow one pattern: fill lists and grids through the llenar… and showgrid… helpers, put the
' value returned by an ult… helper into a code field, copy My.Settings values into controls, and
' then call ShowDialog. ShowDialog blocks, so anything after it runs only once that form is
' closed. Settings flags are strings, and a flag counts as on only when it equals "1". The Login
' item's caption holds the session state, and the two till reports share a block that copies
' settings into tpv before they decide which form to open.
Imports System.Web
Imports System
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.RichTextBox
Imports System.DirectoryServices
Imports System.Management
Imports System.Management.ManagementObject
Imports NITGEN.SDK.NBioBSP
Imports KNet.Kiosk.Unicode

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The default VAT chosen in Opciones (iva_defecto, an index in the catalogue's list); a
    ''' non-numeric or out-of-range one makes this assignment throw, and the first entry is selected instead.
    ''' </summary>
    Private Sub ListadoDeFamiliasToolStripMenuItem_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeFamiliasToolStripMenuItem.Click
        Try

            listfam.ComboBox1.SelectedIndex = (Int(My.Settings.iva_defecto))
        Catch
            listfam.ComboBox1.SelectedIndex = 0

        End Try
        ' The groups and families are loaded after the VAT index is set and before ShowDialog, so
        ' listfam opens already filled; this handler goes on only after listfam is closed.
        llenargrupos_list_fam()
        llenarfamilias()
        listfam.ShowDialog()
    End Sub

    
    Private Sub GruposDeFamiliasToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GruposDeFamiliasToolStripMenuItem.Click
        ' The code field gets ultgrupo()'s value before the grid is filled, so the groups form
        ' opens with a code already entered; the comedores, salas, locales, tpvs and tipcli
        ' handlers below do the same with their own ult… helpers.
        grupos.coddepartamento.Text = ultgrupo()
        showgridgrupos()
        grupos.ShowDialog()
    End Sub
    Private Sub ListadoDeCamarerosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeCamarerosToolStripMenuItem.Click
        ' Vendedores is filled by llenarcamareros_nuevo here, while the users/camareros handler
        ' further down opens the same form after Vendedores.realizar_busqueda instead.
        llenarcamareros_nuevo()

        Vendedores.ShowDialog()
    End Sub

    Private Sub ListadoDeAccesosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeAccesosToolStripMenuItem.Click
        listadodeaccesos_c()
    End Sub

    Private Sub CodigosDeAccesosTemporalesToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodigosDeAccesosTemporalesToolStripMenuItem.Click
        cargar_codigos_Acceso_temporales()
    End Sub

    Private Sub TiposDeCodigosDeAccesoTemporalToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeCodigosDeAccesoTemporalToolStripMenuItem.Click
        cargar_tipos_codigos_Acceso_temporales()
    End Sub

    Private Sub ModuloTarjetasKRD13MToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModuloTarjetasKRD13MToolStripMenuItem.Click
        tarj_kerd()
    End Sub

    Private Sub ParametrosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosToolStripMenuItem.Click
        mostrar_parametros()
    End Sub

    Private Sub BaseDeDatosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BaseDeDatosToolStripMenuItem1.Click
        crearbd_c()
    End Sub

    Private Sub CopiaDeSeguridadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiaDeSeguridadToolStripMenuItem.Click
        copia.ShowDialog()
    End Sub

    Private Sub ImportarDatosDelServidorPrincipalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportarDatosDelServidorPrincipalToolStripMenuItem.Click
        ' The import runs only when server2 is non-empty, differs from server, and conn reads "1";
        ' for example, an empty server2 goes to the Else branch and only sets Label3. VB's And
        ' evaluates all three comparisons, which is harmless here because each one only reads a
        ' Text property.
        If (server2.Text <> "") And (server2.Text <> server.Text) And (conn.Text = "1") Then

            ' Any exception ends the sequence and is shown to the user. Label3 then keeps the text
            ' of the last step reached, which shows where it stopped.
            Try

                Label3.Text = "Revisando estado BD Local."

                ' The local check comes first: if revision_bd_local throws, COPIA_SEGURIDAD is
                ' never opened and Label3 keeps the first message.
                revision_bd_local()

                Label3.Text = "Revisando Carga BD del Servidor."
                COPIA_SEGURIDAD.ShowDialog()
                ' Reached only after the COPIA_SEGURIDAD dialog has closed without an exception
                ' escaping from it.
                Label3.Text = "Revisado servidor."
            Catch ex As Exception
                MessageBox.Show("Error al importar datos del servidor principal: " & ex.Message, "Importar datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Label3.Text = "Revisado No Servidor."
        End If

    End Sub
    Private Sub NuevoCamareroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoCamareroToolStripMenuItem.Click
        ' The date is written as year-month-day with hyphens; Now.Date drops the time of day, and
        ' the format string shows none anyway.
        altacama.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
        altacama.ncod.Text = ultcam()
        altacama.ShowDialog()
    End Sub

    Private Sub NuevoClienteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ConfiguracionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguracionToolStripMenuItem.Click

    End Sub

    Private Sub usuariosCamarerosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usuariosCamarerosToolStripMenuItem.Click

        Vendedores.realizar_busqueda()
        Vendedores.ShowDialog()

    End Sub

    Private Sub LoginToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoginToolStripMenuItem.Click
        ' The caption is the only session flag checked here: "Login" means nobody is logged in, so
        ' Identificacion opens; any other caption is taken as a live session, and this click logs
        ' out.
        If LoginToolStripMenuItem.Text = "Login" Then
            Identificacion.ShowDialog()
        Else
            ' Logging out disables the management menus, stops Timer37, darkens the background to
            ' ARGB(255, 64, 64, 64), hides the user item and resets the caption to "Login", so the
            ' next click opens Identificacion again. Nothing in this handler enables these items
            ' again.
            ConfiguracionToolStripMenuItem.Enabled = False

            usuariosCamarerosToolStripMenuItem.Enabled = False

            UsuariosToolStripMenuItem1.Enabled = False
            DepartamentosToolStripMenuItem1.Enabled = False
            FichajesToolStripMenuItem1.Enabled = False
            IncidenciasToolStripMenuItem1.Enabled = False
            ListadoDeAccesosToolStripMenuItem.Enabled = False
            HorariosToolStripMenuItem1.Enabled = False
            ToolStripMenuItem9.Enabled = False
            FamiliasToolStripMenuItem.Enabled = False
            OfertasStockToolStripMenuItem.Enabled = False
            ReservasToolStripMenuItem.Enabled = False
            VentasToolStripMenuItem.Enabled = False
            LocalesYTPVsToolStripMenuItem.Enabled = False
            ToolStripMenuItem2.Enabled = False
            Timer37.Enabled = False
            BackColor = Color.FromArgb(255, 64, 64, 64)
            UsuarioToolStripMenuItem.Text = "Ninguno"
            UsuarioToolStripMenuItem.Visible = False
            LoginToolStripMenuItem.Text = "Login"

        End If
    End Sub

    
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
    End Sub

    Private Sub NuevoArticuloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoArticuloToolStripMenuItem.Click
        ' This is the same VAT preselection as the families list, but the empty Catch leaves
        ' altaarticulo's ComboBox1 on whatever selection it already had.
        Try
            altaarticulo.ComboBox1.SelectedIndex = (Int(My.Settings.iva_defecto))
        Catch ex As Exception

        End Try
        ' Only the exact string "1" shows Label77; any other value, including an empty one, hides
        ' it.
        If My.Settings.automatizar_crear_ingrediente = "1" Then
            altaarticulo.Label77.Visible = True
        Else
            altaarticulo.Label77.Visible = False
        End If

        ' Families and ingredients are loaded before the code is set and the tag grid is filled,
        ' so every list is ready when ShowDialog runs.
        llenarfamart()
        llenaringaltaart()

        altaarticulo.cod.Text = (ultart())
        Dim act_desc As String
        ' RadioButton3 is read from altaarticulo as it was left by any earlier opening; checked
        ' gives "0", otherwise "1", and that string is passed to showgridbus_alta_tag.
        If altaarticulo.RadioButton3.Checked = True Then
            act_desc = ("0")
        Else
            act_desc = ("1")
        End If
        showgridbus_alta_tag(act_desc)
        altaarticulo.ShowDialog()
    End Sub

    Private Sub ListadoDeArticulosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeArticulosToolStripMenuItem.Click
        llenarfamartmod()
        llenararticulos()
        llenarmodaltaart()
        listart.ShowDialog()
    End Sub

    Private Sub BuscarArticuloPorCodigoDeBarrasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarArticuloPorCodigoDeBarrasToolStripMenuItem.Click
        lec_mod_art_cb.ShowDialog()
    End Sub

    Private Sub NuevoIngredienteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoIngredienteToolStripMenuItem.Click
        altaingredientes.cod.Text = ulting()
        altaingredientes.ShowDialog()
    End Sub

    Private Sub ListadoDeIngredientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeIngredientesToolStripMenuItem.Click
        llenaringredientes()
        Listingre.ShowDialog()
    End Sub

    Private Sub NuevaOfertaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevaOfertaToolStripMenuItem.Click
        llenarfamaOfertasw()
        alta_Oferta.ShowDialog()
    End Sub

    Private Sub AñadirStockDeIngredientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AñadirStockDeIngredientesToolStripMenuItem.Click
        ' Copies the current local's number into the stock dialog's nlocal field before it opens.
        Añadir_Stock_cb.nlocal.Text = Nlocal.Text

        Añadir_Stock_cb.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        comprobar_stock_listado()
        cons_stock.ShowDialog()
    End Sub

    Private Sub NuevaReservaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevaReservaToolStripMenuItem.Click
        ' The date field gets today's date as yyyy-MM-dd, and the dialog opens with panel1 hidden
        ' and Panel2 shown.
        reservas.fechalistados1.Text = Now.ToString("yyyy-MM-dd")
        llenarcomedores()
        reservas.panel1.Visible = False
        reservas.Panel2.Visible = True
        reservas.ShowDialog()
    End Sub

    Private Sub ListadoDeReservasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeReservasToolStripMenuItem.Click
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' The machine types are loaded before the date is set and Panel1 is shown.
        llenar_tipos_de_maquinas()
        Reservas_maquinas.fechareservas.Text = Now.ToString("yyyy-MM-dd")
        Reservas_maquinas.Panel1.Visible = True
        Reservas_maquinas.ShowDialog()
    End Sub

    Private Sub NuevoCursosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoCursosToolStripMenuItem.Click

        ' The grid and ultid_tipos_de_cursos run in both cases. After that, exactly one loader
        ' runs: the calendar list when Usar_calendario is "1" (with both panels shown), or the
        ' hour list for any other value (with both panels hidden).
        showgrid_tipo_cursos()
        ultid_tipos_de_cursos()

        If My.Settings.Usar_calendario = "1" Then
            tipos_de_cursos.Panel1.Visible = True
            tipos_de_cursos.Panel2.Visible = True
            llenar_listado_calendarios_kiosko_list()
        Else
            tipos_de_cursos.Panel1.Visible = False
            tipos_de_cursos.Panel2.Visible = False
            llenarnumhorarios_tipos_De_curso()
        End If

        tipos_de_cursos.ShowDialog()
    End Sub

    Private Sub AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AToolStripMenuItem.Click

    End Sub

    Private Sub ListadoDeCursosAbonosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeCursosAbonosToolStripMenuItem.Click
        ' The course types and all users are loaded first; the tickets listing below also calls
        ' llenartodos_usuarios before it opens.
        llenartipos_cursos_listado()
        llenartodos_usuarios()
        Listado_de_Cursos_Abonos.ShowDialog()
    End Sub

    Private Sub ListadoDeTicketsVentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeTicketsVentasToolStripMenuItem.Click
        llenarlocales()
        llenartodos_usuarios()
        listtick.ShowDialog()
    End Sub

    Private Sub ListadoDeArqueosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeArqueosToolStripMenuItem.Click
        ' Copies the session, local, terminal and ticket numbers, the printer, drawer and invoice
        ' settings, and the company data into tpv. InformeArticulosVendidos copies the same set,
        ' so a field added to or removed from one block needs the same change in the other.
        tpv.Nsesion.Text = ultsesion()
        tpv.Nlocal.Text = Nlocal.Text
        tpv.Ntpv.Text = ntpv.Text
        tpv.Nticket.Text = ultticket()
        tpv.imprimir_Ticket_Aut.Text = My.Settings.impr_ticket_auto
        tpv.n_impre_coci.Text = My.Settings.impresora_cocina
        tpv.impr_arqueo_auto.Text = My.Settings.impr_arqueo_auto
        tpv.tiene_Cajon.Text = My.Settings.cajon_conectado
        tpv.impresora_facturas.Text = My.Settings.impresora_facturas
        tpv.tipo_impresora_facturas.Text = My.Settings.tipo_impr_fact
        tpv.tiene_impre_coci.Text = My.Settings.tiene_impre_cocina
        tpv.puerto_cajon.Text = My.Settings.Puerto_cajon

        tpv.impri_Auto_tick_coci.Text = My.Settings.impr_cocina_Auto
        tpv.obli_factura.Text = My.Settings.obligatoria_factura

        tpv.ide_cama.Text = My.Settings.no_ident_cama_tpv
        showempresaventa()
        pago_fraccionado.Descripcion.Text = text_def_p_f.Text

        ' A terminal text of "---", "-" or empty means no terminal has been chosen. In that case
        ' selectpv opens instead and listarqueos is not shown on this click, so the user has to
        ' pick the menu item again afterwards.
        If tpv.Ntpv.Text = "---" Or tpv.Ntpv.Text = "-" Or tpv.Ntpv.Text = "" Then
            selectpv.ShowDialog()
        Else
            ' llenarlocales runs only on this branch; the selectpv path above opens without it,
            ' unlike the Seleccion Local handler, which fills the locals before opening selectpv.
            llenarlocales()

            listarqueos.ShowDialog()
        End If

    End Sub

    Private Sub FacturasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturasToolStripMenuItem.Click
        llenarlocales()

        list_fact.ShowDialog()
    End Sub

    Private Sub AnotacionesDeCajaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnotacionesDeCajaToolStripMenuItem.Click
        ' Show, not ShowDialog: the form opens non-modally, this handler returns at once, and
        ' list_anot_caja stays open next to the main form.
        list_anot_caja.Show()

    End Sub

    Private Sub AnalisisSaldosRecargasConsumosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisisSaldosRecargasConsumosToolStripMenuItem.Click
        ' como is set before every opening, so a value left from an earlier use of analisis_Saldos
        ' is replaced.
        analisis_Saldos.como.Text = "."

        analisis_Saldos.ShowDialog()
    End Sub

    Private Sub InformeArticulosVendidosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformeArticulosVendidosToolStripMenuItem.Click
        ' This is the same tpv preparation as the arqueos listing; only the form opened on the
        ' Else branch differs (art_vend).
        tpv.Nsesion.Text = ultsesion()
        tpv.Nlocal.Text = Nlocal.Text
        tpv.Ntpv.Text = ntpv.Text
        tpv.Nticket.Text = ultticket()
        tpv.imprimir_Ticket_Aut.Text = My.Settings.impr_ticket_auto
        tpv.n_impre_coci.Text = My.Settings.impresora_cocina
        tpv.impr_arqueo_auto.Text = My.Settings.impr_arqueo_auto
        tpv.tiene_Cajon.Text = My.Settings.cajon_conectado
        tpv.impresora_facturas.Text = My.Settings.impresora_facturas
        tpv.tipo_impresora_facturas.Text = My.Settings.tipo_impr_fact
        tpv.tiene_impre_coci.Text = My.Settings.tiene_impre_cocina
        tpv.puerto_cajon.Text = My.Settings.Puerto_cajon

        tpv.impri_Auto_tick_coci.Text = My.Settings.impr_cocina_Auto
        tpv.obli_factura.Text = My.Settings.obligatoria_factura

        tpv.ide_cama.Text = My.Settings.no_ident_cama_tpv
        showempresaventa()
        pago_fraccionado.Descripcion.Text = text_def_p_f.Text

        If tpv.Ntpv.Text = "---" Or tpv.Ntpv.Text = "-" Or tpv.Ntpv.Text = "" Then
            selectpv.ShowDialog()
        Else
            llenarlocales()

            art_vend.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both NuevoLocal and Locales, so the two menu items behave the same way.
    ''' </summary>
    Private Sub NuevoLocalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoLocalToolStripMenuItem.Click, LocalesToolStripMenuItem.Click
        locales.cod.Text = ultloc()
        showgridlocales()

        locales.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves both NuevaTPV and TPVS. The locals and families are loaded before the code and the
    ''' grid, so tpvs opens with its lists filled.
    ''' </summary>
    Private Sub NuevaTPVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevaTPVToolStripMenuItem.Click, TPVSToolStripMenuItem.Click
        llenarlocales()
        llenarfamtpv()
        tpvs.codseccion.Text = ulttpv()
        showgrid3()
        tpvs.ShowDialog()
    End Sub

    Private Sub ComedoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComedoresToolStripMenuItem.Click
        ' The dining-room code is set before the grid is filled and configsalas is shown.
        configsalas.coddepartamento.Text = ultcom()
        showgridcome()
        configsalas.ShowDialog()
    End Sub
    Private Sub salasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salasToolStripMenuItem1.Click
        ' The dining rooms are loaded first so that salas can offer them before its own code and
        ' grid are set.
        llenarcomedores()
        salas.codseccion.Text = ultsala()
        showgridsalas()
        salas.ShowDialog()
    End Sub

    Private Sub TiposDeMaquinasToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeMaquinasToolStripMenuItem.Click
        showgrid_tipos_maquinas()
        Tipos_de_maquinas.ShowDialog()
    End Sub

    Private Sub MaquinasToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaquinasToolStripMenuItem.Click
        ' The machine types are loaded before the machines grid so Maquinas can show them.
        llenar_tipos_de_maquinas()
        showgrid_maquinas()
        Maquinas.ShowDialog()

    End Sub

    Private Sub EmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpresaToolStripMenuItem.Click
        showempresa()
        empresa.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

    End Sub

    Private Sub DatosDeConexionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatosDeConexionToolStripMenuItem.Click
        datcon.ShowDialog()
    End Sub

    Private Sub EtiquetasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EtiquetasToolStripMenuItem.Click
        llenarfamaetique()
        ' TrackBar.Value throws ArgumentOutOfRangeException for a value outside the bar's Minimum
        ' to Maximum range. Nothing here catches it, so a stored margin outside that range ends
        ' the handler before etiquetas opens.
        etiquetas.TrackBar1.Value = My.Settings.m_sup
        etiquetas.TrackBar2.Value = My.Settings.m_izq
        etiquetas.TrackBar3.Value = My.Settings.seo_entr_eti
        showgrid_cola_impre()
        etiquetas.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves two menu items; unlike the till reports, this path fills the locals before selectpv
    ''' opens.
    ''' </summary>
    Private Sub SeleccionLocalYNªTPVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionLocalYNªTPVToolStripMenuItem.Click, SeleccionLocalTPVToolStripMenuItem.Click
        llenarlocales()
        selectpv.ShowDialog()
    End Sub

    Private Sub TarifasToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TarifasToolStripMenuItem.Click
        llenarfamtar()
        llenartpv()
        tarifas.ShowDialog()
    End Sub

    Private Sub TarjetaDeusuariosToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TarjetaDeusuariosToolStripMenuItem.Click
        llenardiseños2()
        ' Positions and fonts are loaded after the designs list and before the designer opens.
        dise_tarj2.cargar_posiciones()
        dise_tarj2.cargar_fuentes()

        dise_tarj2.ShowDialog()

    End Sub

    Private Sub TiposDeusuariosToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeusuariosToolStripMenuItem.Click
        llenartipocli()
        tipcli.cod.Text = ulttipcli()
        tipcli.ShowDialog()
    End Sub

    Private Sub OpcionesToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpcionesToolStripMenuItem.Click
        ' The stored drawer port is matched against the combo's items by value, not by index.
        opciones.ComboBox1.SelectedItem = (My.Settings.Puerto_cajon)

        ' Each flag below follows the same rule: "1" checks its box, and any other value clears
        ' it, so every checkbox reflects the stored setting each time the dialog opens.
        If My.Settings.impr_ticket_auto = "1" Then
            opciones.Check1.Checked = True
        Else
            opciones.Check1.Checked = False
        End If
        ' An empty invoice printer type is skipped, so ComboBox2 keeps its current selection; any
        ' other value is converted from a string to an index.
        If My.Settings.tipo_impr_fact <> "" Then
            opciones.ComboBox2.SelectedIndex = My.Settings.tipo_impr_fact
        End If

        If My.Settings.cajon_conectado = "1" Then
            opciones.Check2.Checked = True
        Else
            opciones.Check2.Checked = False
        End If
        If My.Settings.tiene_impre_cocina = "1" Then
            opciones.Check3.Checked = True
        Else
            opciones.Check3.Checked = False
        End If
        If My.Settings.impr_cocina_Auto = "1" Then
            opciones.Check4.Checked = True
        Else
            opciones.Check4.Checked = False
        End If
        If My.Settings.impr_arqueo_auto = "1" Then
            opciones.CheckBox1.Checked = True
        Else
            opciones.CheckBox1.Checked = False
        End If
        If My.Settings.controlar_stock = "1" Then
            opciones.CheckBox2.Checked = True
        Else
            opciones.CheckBox2.Checked = False
        End If
        If My.Settings.controlar_tags = "1" Then
            opciones.CheckBox22.Checked = True
        Else
            opciones.CheckBox22.Checked = False
        End If

        If My.Settings.no_ident_cama_tpv = "1" Then
            opciones.CheckBox3.Checked = True
        Else
            opciones.CheckBox3.Checked = False
        End If

        If My.Settings.forzar_forma_de_pago = "1" Then
            opciones.CheckBox4.Checked = True
        Else
            opciones.CheckBox4.Checked = False
        End If
        If My.Settings.obligatoria_factura = "1" Then
            opciones.CheckBox5.Checked = True
        Else
            opciones.CheckBox5.Checked = False
        End If
        opciones.serie_f.Text = My.Settings.Serie_facturas
        ' This VAT preselection is guarded the same way as the others: a failure leaves TaxRateBox
        ' on its current selection, and the dialog still opens.
        Try
            opciones.TaxRateBox.SelectedIndex = (Int(My.Settings.iva_defecto))
        Catch ex As Exception

        End Try
        opciones.ShowDialog()
    End Sub

    Private Sub foto_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles foto_e.Click

    End Sub

    Private Sub LimpiezaDeDatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LimpiezaDeDatosToolStripMenuItem.Click
        Limpieza_de_datos.ShowDialog()
    End Sub

    
    ''' <summary>
    ''' Same action as the Base de datos item: both menu entries call crearbd_c.
    ''' </summary>
    Private Sub CrearBaseDeDatosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrearBaseDeDatosToolStripMenuItem1.Click
        crearbd_c()
    End Sub

   
End Class
