' Menu handlers of the main form, each of which fills lists or grids through form1's own routines
' and then opens a dialog, mostly modal. The cash-count and sold-items handlers first copy the
' session, local, terminal and ticket numbers and the printer, drawer and invoice settings from
' My.Settings into fields of the tpv form. If no terminal is set, they open the terminal selection
' dialog instead. The import handler acts only when a second server is set, differs from the first
' and the connection flag is "1", and it reports its progress in Label3.
Imports MySql.Data.MySqlClient
Imports System.Data.Sql
Imports System.Drawing.Printing
Imports System.DirectoryServices.ActiveDirectory
Imports System.IO.Ports
Imports System.Math
Imports NITGEN.SDK.NBioBSP
Imports System.Drawing.Drawing2D
Imports System.Object
Imports System.Net.Sockets
Imports KNet.WinSockets
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The course-type grid and next id are loaded before the dialog opens, because ShowDialog
    ''' blocks until it closes.
    ''' </summary>
    Private Sub NuevoCursosToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        showgrid_tipo_cursos()
        ultid_tipos_de_cursos()
        ' The setting is compared as text, so any value other than "1", including an empty one,
        ' hides both panels and loads schedule counts instead of the calendar list.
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

    Private Sub ListadoDeCursosAbonosToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        llenartipos_cursos_listado()
        llenartodos_usuarios()
        Listado_de_Cursos_Abonos.ShowDialog()
    End Sub

    Private Sub NuevoCamareroToolStripMenuItem_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub ListadoDeCamarerosToolStripMenuItem_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub ListadoDeTicketsVentasToolStripMenuItem_Click_1(sender As Object, e As EventArgs)

        llenarlocales()
        llenartodos_usuarios()
        listtick.ShowDialog()
    End Sub

    ''' <summary>
    ''' This fills the tpv form's fields the same way the sold-items handler does, so any new
    ''' setting must be added to both.
    ''' </summary>
    Private Sub ListadoDeArqueosToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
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
        ' A terminal number of "---", "-" or "" means none has been chosen. The selection dialog
        ' opens, and the cash-count list is not shown, so the user must open the menu again
        ' afterwards. Or evaluates all three comparisons.
        If tpv.Ntpv.Text = "---" Or tpv.Ntpv.Text = "-" Or tpv.Ntpv.Text = "" Then
            selectpv.ShowDialog()
            Exit Sub

        End If
        llenarlocales()
        listarqueos.ShowDialog()

    End Sub

    Private Sub FacturasToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        llenarlocales()
        list_fact.ShowDialog()
    End Sub

    Private Sub AnotacionesDeCajaToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        ' Show is non-modal, so this handler returns at once and the annotations window stays open
        ' beside the main form.
        list_anot_caja.Show()
    End Sub

    Private Sub AnalisisSaldosRecargasConsumosToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        ' The "." marker is set on the form before ShowDialog, so it is already in place when the
        ' dialog loads.
        analisis_Saldos.como.Text = "."
        analisis_Saldos.ShowDialog()
    End Sub

    ''' <summary>
    ''' The preparation matches the cash-count handler. Only the final dialog, art_vend, differs.
    ''' </summary>
    Private Sub InformeArticulosVendidosToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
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
            Exit Sub

        End If
        llenarlocales()
        art_vend.ShowDialog()

    End Sub

    Private Sub NuevoLocalToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        ' The code field is given ultloc's result before the grid loads, so the dialog opens with
        ' the next local code already filled in.
        locales.cod.Text = ultloc()
        showgridlocales()
        locales.ShowDialog()
    End Sub

    Private Sub NuevaTPVToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        llenarlocales()
        llenarfamtpv()
        ' The local and family lists are filled before the next terminal code and grid, so the
        ' dialog has its choices when it opens.
        tpvs.codseccion.Text = ulttpv()
        showgrid3()
        tpvs.ShowDialog()

    End Sub

    Private Sub ComedoresToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        configsalas.coddepartamento.Text = ultcom()
        showgridcome()
        configsalas.ShowDialog()


    End Sub

    Private Sub salasToolStripMenuItem1_Click_2(sender As Object, e As EventArgs)
        llenarcomedores()
        salas.codseccion.Text = ultsala()
        showgridsalas()
        salas.ShowDialog()
    End Sub

    Private Sub EmpresaToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        showempresa()
        empresa.ShowDialog()
    End Sub

    Private Sub EtiquetasToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        llenarfamaetique()
        ' A TrackBar throws ArgumentOutOfRangeException when Value is set outside its
        ' Minimum..Maximum. These stored margins must therefore stay within the ranges of the
        ' bars.
        etiquetas.TrackBar1.Value = My.Settings.m_sup
        etiquetas.TrackBar2.Value = My.Settings.m_izq
        etiquetas.TrackBar3.Value = My.Settings.seo_entr_eti
        showgrid_cola_impre()
        etiquetas.ShowDialog()
    End Sub

    Private Sub SeleccionLocalYNªTPVToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        llenarlocales()
        selectpv.ShowDialog()
    End Sub

    Private Sub CopiaDeSeguridadToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        copia.ShowDialog()
    End Sub

    Private Sub DatosDeConexionToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        datcon.ShowDialog()
    End Sub

    Private Sub ImportarDatosDelServidorPrincipalToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        ' And evaluates every test. For example, if server2 is empty, or equals server, or conn is
        ' not "1", only the Else message is shown.
        If Not server2.Text = "" And Not server2.Text = server.Text And conn.Text = "1" Then

            Try
                Label3.Text = "Revisando estado BD Local."
                ' The local database check runs before the server copy form opens. If either step
                ' throws, its message is shown and Label3 keeps the last progress text.
                revision_bd_local()
                Label3.Text = "Revisando Carga BD del Servidor."


                ' TopMost keeps the copy form above the main form. Show does not wait, so
                ' "Revisado servidor." appears as soon as the form opens, not when its work ends.
                COPIA_SEGURIDAD.TopMost = True
                COPIA_SEGURIDAD.Show()
                Label3.Text = "Revisado servidor."
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        Else
            Label3.Text = "Revisado No Servidor."
        End If
    End Sub


End Class
