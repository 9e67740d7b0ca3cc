' Opens the point-of-sale screen from this form. If the terminal number is a placeholder, it fills
' the local list and shows the terminal selection dialog instead. Otherwise it copies the session,
' local, ticket numbers and the printer and cash-drawer settings into text boxes on the tpv form,
' then shows the annotation dialog, optionally changes resolution, and opens tpv modally.
Imports KNet
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Web
Imports System.Math
Imports System.DirectoryServices
Imports System.Media
Imports System.Drawing.Printing
Imports System.Management
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text becomes the split-payment description before the TPV opens.
    ''' </summary>
    Friend WithEvents text_def_p_f As System.Windows.Forms.TextBox

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Set before the branch, so it stays True even when only the selection dialog is shown.
        MODO_TPV = True

        My.Forms.tpv.Ntpv.Text = ntpv.Text
        ' "---", "-" and an empty string all count as no terminal chosen.
        If My.Forms.tpv.Ntpv.Text = "---" Or My.Forms.tpv.Ntpv.Text = "-" Or My.Forms.tpv.Ntpv.Text = "" Then
            llenarlocales()
            My.Forms.selectpv.ShowDialog()
        Else
            ' Values reach the tpv form as text in its controls, so they must be set before
            ' ShowDialog.
            My.Forms.tpv.Nsesion.Text = ultsesion()
            My.Forms.tpv.Nlocal.Text = Nlocal.Text
            My.Forms.tpv.Nticket.Text = ultticket()
            My.Forms.tpv.imprimir_Ticket_Aut.Text = My.Settings.impr_ticket_auto
            My.Forms.tpv.n_impre_coci.Text = My.Settings.impresora_cocina
            My.Forms.tpv.impr_arqueo_auto.Text = My.Settings.impr_arqueo_auto
            My.Forms.tpv.tiene_Cajon.Text = My.Settings.cajon_conectado
            My.Forms.tpv.impresora_facturas.Text = My.Settings.impresora_facturas
            My.Forms.tpv.tipo_impresora_facturas.Text = My.Settings.tipo_impr_fact
            My.Forms.tpv.tiene_impre_coci.Text = My.Settings.tiene_impre_cocina
            My.Forms.tpv.puerto_cajon.Text = My.Settings.Puerto_cajon
            My.Forms.tpv.impri_Auto_tick_coci.Text = My.Settings.impr_cocina_Auto
            My.Forms.tpv.obli_factura.Text = My.Settings.obligatoria_factura
            My.Forms.tpv.ide_cama.Text = My.Settings.no_ident_cama_tpv
            ' Only the exact text "1" disables Button7; any other value, including empty, enables
            ' it.
            If My.Forms.tpv.ide_cama.Text = "1" Then
                My.Forms.tpv.Button7.Enabled = False
            Else
                My.Forms.tpv.Button7.Enabled = True
            End If

            showempresaventa()
            My.Forms.pago_fraccionado.Descripcion.Text = Me.text_def_p_f.Text
            modo_domiciliacion(My.Settings.modo_domiciliacion)
            show_anotacion_act_caja()
            ' Modal, so the TPV opens only after this dialog closes.
            My.Forms.anot_ini.ShowDialog()

            If My.Forms.opciones.CheckBox12.Checked = True Then
                cambiar_resolucion_tpv()
            End If

            My.Forms.tpv.Focus()
            ' Blocks until the TPV closes; Refresh then repaints this form.
            My.Forms.tpv.ShowDialog()
            Me.Refresh()
        End If
    End Sub

End Class
