' Handlers for an options form that store each control's value in My.Settings as soon as it
' changes, or when its save button is pressed. Many check boxes store "1" or "0" strings, while
' others store Booleans. Many handlers also pass the stored value to form1.insertar_Configuracion
' with a short key ending in ".dp", and always do so after My.Settings.Save. Some settings are
' also pushed straight onto controls of the open form1 and tpv forms so they take effect at once.
' The remaining handlers print a five-character string, add or remove a registry Run entry, and
' pick a printer or file paths.
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.IO.Ports

Partial Public Class opciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints one line made of five characters, each taken from the character code typed in
    ''' TextBox1 to TextBox5, in Arial 10 at the top-left corner of the page margins. For example,
    ''' "65" in TextBox1 contributes Chr(65), the letter "A".
    ''' </summary>
    Private Sub prt_PrintPage_Abrir(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ppagex As Single
        Dim ppagey As Single
        Dim margen As Single
        Dim prnf As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        ppagey = e.MarginBounds.Top
        ppagex = e.MarginBounds.Left
        ppagey += margen
        Try
            ' Chr converts each box's text to an Integer implicitly, so non-numeric text or a code
            ' outside Chr's range throws here. The Finally block only disposes the font, and the
            ' exception travels back out of Print in Button4_Click_1, where it is shown.
            e.Graphics.DrawString((Chr(TextBox1.Text) & Chr(TextBox2.Text) & Chr(TextBox3.Text) & Chr(TextBox4.Text) & Chr(TextBox5.Text)), prnf, Brushes.Black, ppagex, ppagey)
        Finally
            prnf.Dispose()
        End Try
        ' The output is a single page, so PrintPage runs once per Print call.
        e.HasMorePages = False
    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' A new PrintDocument is built on each click and given no PrinterSettings, so it prints to
        ' the system default printer rather than the one chosen with Button7.
        Dim prt_D As New Printing.PrintDocument
        ' Identificamos el evento que se desencadenará para crear finalmente el ticket
        AddHandler prt_D.PrintPage, AddressOf prt_PrintPage_Abrir
        Try
            ' Print runs synchronously and raises PrintPage. Any error from the handler or the
            ' spooler is shown in a message box instead of escaping the click.
            prt_D.Print()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The placeholder item "Seleccionar" is never stored, so choosing it keeps the previous
        ' port. SelectedItem must not be Nothing here, or ToString throws. The value is not saved
        ' in this handler and stays in memory until a later My.Settings.Save.
        If ComboBox1.SelectedItem.ToString <> "Seleccionar" Then
            My.Settings.Puerto_cajon = ComboBox1.SelectedItem
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as most check boxes below: the checked state becomes "1" or "0", is saved
    ''' locally, and is then mirrored under its key through insertar_Configuracion.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim va As String
        If CheckBox1.Checked = True Then
            va = "1"
        Else : va = "0"
        End If

        My.Settings.impr_arqueo_auto = va
        My.Settings.Save()
        form1.insertar_Configuracion("impr_a_auto.dp", My.Settings.impr_arqueo_auto, True)
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim va As String
        If CheckBox2.Checked = True Then
            va = "1"
        Else : va = "0"
        End If
        My.Settings.controlar_stock = va
        My.Settings.Save()
        form1.insertar_Configuracion("c_st.dp", My.Settings.controlar_stock, True)
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        MsgBox(start_Up(True))
    End Sub

    ''' <summary>
    ''' With bCrear True, writes a value named after the product under the machine-wide Run key,
    ''' pointing at this executable. With False, deletes that value only if it exists. It returns a
    ''' message for the user, and any exception, such as lacking rights to write under
    ''' HKEY_LOCAL_MACHINE, is returned as its message text.
    ''' </summary>
    Private Function start_Up(ByVal bCrear As Boolean) As String
        Dim bAdd As Boolean = True
        Dim regApp As Microsoft.Win32.RegistryKey = Nothing ' Registro para añadir la aplicacion'
        Dim ex As Exception   ' En caso de error'
        Dim suKey As String = Application.ProductName.ToString   ' El nombre de la clave a escribir'
        start_Up = ""
        Try
            ' CreateSubKey opens the key if it already exists and creates it otherwise, so regApp
            ' points at the Run key itself.
            regApp = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
            With regApp
                .OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
                If bCrear = False Then
                    ' GetValue falls back to "" when the value is missing, which is how the "not
                    ' registered" case is detected without an exception.
                    If .GetValue(suKey, "").ToString <> "" Then
                        .DeleteValue(suKey)
                        start_Up = "Ok .. GarriNo PRO 2 " & " NO Iniciará con windows"
                    Else
                        start_Up = "No se eliminó , por que el programa no iniciaba con windows"
                    End If
                Else
                    ' bAdd is always True, so this branch runs whenever bCrear is True.
                    If bCrear = bAdd Then
                        .SetValue(suKey, Application.ExecutablePath.ToString)
                        ' Returning from inside the Try still runs the Finally block, so the
                        ' registry key is closed on this path too.
                        Return "Ok .. GarriNo PRO 2 " & " Iniciará con windows"
                    End If
                End If
            End With
        Catch ex
            start_Up = ex.Message.ToString
        Finally
            ' The key is closed on every path, including after an exception.
            If regApp IsNot Nothing Then regApp.Close()
        End Try
    End Function

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(start_Up(False))
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Dim va As String
        If CheckBox3.Checked = True Then
            va = "1"
        Else : va = "0"
        End If

        My.Settings.no_ident_cama_tpv = va
        My.Settings.Save()

        form1.insertar_Configuracion("no_id_v.dp", My.Settings.no_ident_cama_tpv, True)

    End Sub

    ''' <summary>
    ''' RadioButton1 and RadioButton2 both write modo_domiciliacion. Switching from RadioButton2 to
    ''' RadioButton1 fires both handlers: RadioButton2 becomes unchecked and writes False, then
    ''' RadioButton1 becomes checked and writes False. The two writes always agree.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged


        If RadioButton1.Checked = True Then
            My.Settings.modo_domiciliacion = False
        Else
            My.Settings.modo_domiciliacion = True
        End If
        My.Settings.Save()
        ' This key receives a Boolean, unlike the "1"/"0" strings sent by the check boxes.
        form1.insertar_Configuracion("mod_D.dp", My.Settings.modo_domiciliacion, True)

        ' md is shown only in domiciliation mode and mp only outside it, on both form1 and tpv, so
        ' the two forms switch together without a restart.
        If My.Settings.modo_domiciliacion = False Then
            form1.md.Visible = False
            form1.mp.Visible = True
            tpv.md.Visible = False
            tpv.mp.Visible = True
        Else
            form1.md.Visible = True
            form1.mp.Visible = False

            tpv.md.Visible = True
            tpv.mp.Visible = False
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            My.Settings.modo_domiciliacion = True

        Else
            My.Settings.modo_domiciliacion = False
        End If
        My.Settings.Save()
        ' Same save, mirror and visibility update as RadioButton1's handler, keeping either
        ' handler's run enough on its own.
        form1.insertar_Configuracion("mod_D.dp", My.Settings.modo_domiciliacion, True)



        If My.Settings.modo_domiciliacion = False Then
            form1.md.Visible = False
            form1.mp.Visible = True
            tpv.md.Visible = False
            tpv.mp.Visible = True
        Else
            form1.md.Visible = True
            form1.mp.Visible = False

            tpv.md.Visible = True
            tpv.mp.Visible = False
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Stores the index, not the text, so the order of TaxRateBox items defines the stored
        ' value. With nothing selected, it stores -1.
        My.Settings.iva_defecto = TaxRateBox.SelectedIndex
        My.Settings.Save()
        form1.insertar_Configuracion("iva_def.dp", My.Settings.iva_defecto, True)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Kept only in local settings; unlike most options, the invoice series is not passed to
        ' insertar_Configuracion.
        My.Settings.Serie_facturas = serie_f.Text
        My.Settings.Save()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Dim va As String
        If CheckBox4.Checked = True Then
            va = "1"
        Else : va = "0"
        End If

        My.Settings.forzar_forma_de_pago = va
        My.Settings.Save()
        form1.insertar_Configuracion("for_fp.dp", My.Settings.forzar_forma_de_pago, True)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The printer name is saved only when the dialog is confirmed. PrintDocument1 also takes
        ' the full settings for the rest of this session.
        If prtDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' se introduce la impresora elegida en el documento
            PrintDocument1.PrinterSettings = prtDialog.PrinterSettings
            My.Settings.impresora_facturas = prtDialog.PrinterSettings.PrinterName
            My.Settings.Save()
        End If
    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Stores SelectedIndex, so the item order in ComboBox2, placeholder included, defines the
        ' stored numbers. Like ComboBox1, this handler does not call Save.
        If ComboBox2.SelectedItem.ToString <> "Seleccionar Tipo" Then
            My.Settings.tipo_impr_fact = ComboBox2.SelectedIndex
        Else
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        Dim va As String
        If CheckBox5.Checked = True Then
            va = "1"
        Else : va = "0"
        End If

        My.Settings.obligatoria_factura = va
        My.Settings.Save()

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The currency symbol is kept as a list index, so reordering s_moneda's items changes what
        ' stored values mean.
        My.Settings.Simbolo_moneda = s_moneda.SelectedIndex
        My.Settings.Save()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        My.Settings.text_def_p_f = text_def_p_f.Text
        ' form1's copy of the default text is updated right away, so the change shows without
        ' reloading form1.
        form1.text_def_p_f.Text = text_def_p_f.Text
        My.Settings.Save()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Designs, positions and fonts are loaded before ShowDialog so the card designer opens
        ' with current data. ShowDialog blocks until the designer closes.
        form1.llenardiseños()
        dise_tarj.cargar_posiciones()
        dise_tarj.cargar_fuentes()
        dise_tarj.ShowDialog()

    End Sub

    Private Sub diser_per_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles diser_per.CheckedChanged
        Dim va As String
        If diser_per.Checked = True Then
            va = "1"
        Else : va = "0"
        End If
        My.Settings.dise_per = va
        ' form1.dise_per mirrors the same "1"/"0" text, so form1 sees the change without rereading
        ' settings.
        form1.dise_per.Text = va
        My.Settings.Save()

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        My.Settings.dig_c_b_esp = pde.Text
        My.Settings.Save()
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        Dim va As String
        If CheckBox6.Checked = True Then
            va = "1"
        Else : va = "0"
        End If

        My.Settings.controlar_ofertas = va
        My.Settings.Save()
        form1.insertar_Configuracion("c_of.dp", My.Settings.controlar_ofertas, True)
    End Sub

    Private Sub CheckBox7_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        Dim va As String
        If CheckBox7.Checked = True Then
            va = "1"
        Else : va = "0"
        End If
        My.Settings.cod_barr_def = va
        ' tpv.cod_bar_s holds the same "1"/"0" text so the sales form picks up the change
        ' immediately.
        tpv.cod_bar_s.Text = va
        My.Settings.Save()

    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        Dim va As Boolean
        If CheckBox8.Checked = True Then
            va = True
            ' The tpv button is enabled or disabled together with the setting, so the change
            ' applies at once.
            tpv.Button28.Enabled = True
        Else : va = False
            tpv.Button28.Enabled = False
        End If
        My.Settings.usar_boton_varios = va
        My.Settings.Save()
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        Dim va As Boolean
        If CheckBox9.Checked = True Then
            va = True
        Else : va = False

        End If

        ' A Boolean is stored and mirrored here instead of "1"/"0".
        My.Settings.impr_ticket_enri = va
        My.Settings.Save()
        form1.insertar_Configuracion("impr_t_enri.dp", My.Settings.impr_ticket_enri, True)
    End Sub

    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged

        Dim va As String
        If CheckBox10.Checked = True Then
            va = "1"
        Else : va = "0"
        End If

        My.Settings.agrupar_lineas_iguales = va
        My.Settings.Save()
        form1.insertar_Configuracion("ag_lv_i.dp", My.Settings.agrupar_lineas_iguales, True)
    End Sub

    Private Sub TabPage5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage5.Click
    End Sub

    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        Dim va As String
        If CheckBox11.Checked = True Then
            va = "1"
        Else : va = "0"
        End If
        My.Settings.intro_imp_caja = va
        My.Settings.Save()
    End Sub

    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged

        Dim va As Boolean
        If CheckBox12.Checked = True Then
            va = True
        Else
            va = False
        End If

        ' Saved locally only, with no insertar_Configuracion call.
        My.Settings.resolucion = va
        My.Settings.Save()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        My.Settings.dig_c_b_esp_Art = pdea.Text
        My.Settings.Save()
    End Sub

    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckBox13_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        Dim va As Boolean
        If CheckBox13.Checked = True Then
            va = True
        Else
            va = False
        End If

        My.Settings.usa_carta_virtual = va
        My.Settings.Save()
    End Sub

    Private Sub CheckBox14_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        Dim va As Boolean
        If CheckBox14.Checked = True Then
            va = True
        Else
            va = False
        End If

        My.Settings.carta_virtual_Ext = va
        My.Settings.Save()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        My.Settings.pass_cv = pass.Text
        My.Settings.Save()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' All eight tp fields are assigned first and then written with a single Save, followed by
        ' one confirmation message.
        My.Settings.tp1 = tp1.Text
        My.Settings.tp2 = tp2.Text
        My.Settings.tp3 = tp3.Text
        My.Settings.tp4 = tp4.Text
        My.Settings.tp5 = tp5.Text
        My.Settings.tp6 = tp6.Text
        My.Settings.tp7 = tp7.Text
        My.Settings.tp8 = tp8.Text
        My.Settings.Save()
        MsgBox("Datos Guardados.")
    End Sub

    ''' <summary>
    ''' The checkbox state goes straight to a Boolean setting, and that Boolean is what
    ''' insertar_Configuracion receives.
    ''' </summary>
    Private Sub CheckBox15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        If CheckBox15.Checked = True Then
            My.Settings.ticket_ivas = True
        Else : My.Settings.ticket_ivas = False
        End If

        My.Settings.Save()
        form1.insertar_Configuracion("tick_ivas.dp", My.Settings.ticket_ivas, True)
    End Sub

    Private Sub CheckBox16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
        Dim va As String
        If CheckBox16.Checked = True Then
            va = "1"
        Else : va = "0"
        End If
        My.Settings.automatizar_crear_ingrediente = va
        My.Settings.Save()
        form1.insertar_Configuracion("auto_ing.dp", My.Settings.automatizar_crear_ingrediente, True)
    End Sub

    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        Dim va As String
        If CheckBox17.Checked = True Then
            va = "1"
        Else : va = "0"
        End If
        My.Settings.auto_actualizar_fecha_baja = va
        My.Settings.Save()
        form1.insertar_Configuracion("aut_f_b.dp", My.Settings.auto_actualizar_fecha_baja, True)
    End Sub

    Private Sub CheckBox18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
        Dim va As String
        If CheckBox18.Checked = True Then
            va = "1"
        Else : va = "0"
        End If
        My.Settings.autogenerar_cb = va
        My.Settings.Save()
        form1.insertar_Configuracion("autocb.dp", My.Settings.autogenerar_cb, True)
    End Sub

    Private Sub CheckBox19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox19.CheckedChanged
        Dim va As String
        If CheckBox19.Checked = True Then
            va = "1"
        Else : va = "0"
        End If
        My.Settings.chequear_aparcados = va
        My.Settings.Save()

    End Sub

    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' The text is stored as typed, then mirrored under "max_san.dp" after the local save.
        My.Settings.maximas_sanciones = max_sanciones.Text
        My.Settings.Save()
        form1.insertar_Configuracion("max_san.dp", My.Settings.maximas_sanciones, True)
    End Sub

    Private Sub CheckBox20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox20.CheckedChanged
        Dim va As String
        If CheckBox20.Checked = True Then
            va = "1"
            ' Panel1 is enabled only while the option is on, so its settings can be edited only
            ' when the feature is in use.
            Panel1.Enabled = True
        Else
            va = "0"
            Panel1.Enabled = False
        End If
        My.Settings.usar_publi_paginas_vent_reservas = va
        My.Settings.Save()
    End Sub

    Private Sub CheckBox21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox21.CheckedChanged
        Dim va As String
        If CheckBox21.Checked = True Then
            va = "1"
            ' Panel2 follows CheckBox21 in the same way that Panel1 follows CheckBox20.
            Panel2.Enabled = True
        Else
            va = "0"
            Panel2.Enabled = False
        End If
        My.Settings.usar_publi_pie_vent_reservas = va
        My.Settings.Save()
    End Sub

    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' The reservation refresh text is stored as typed and saved locally only.
        My.Settings.seg_act_reservas = seg_Act_reservas.Text
        My.Settings.Save()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click

        My.Settings.seg_act_pantalla = seg_Act_pant.Text
        My.Settings.Save()

    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico"
        ' On Cancel the box keeps its path; FileName may hold the path picked by the other
        ' browse button, since both share OpenFileDialog1.
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Only the text box changes here; the path reaches settings when Button20 is pressed.
        rut_publi_pant.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Resets the filter because Button23 reuses the same dialog without setting one.
        OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Saved to settings only when Button21 is pressed.
        rut_publi_pie.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        My.Settings.ruta_publi_pantalla = rut_publi_pant.Text
        My.Settings.Save()
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        My.Settings.ruta_publi_pie = rut_publi_pie.Text
        My.Settings.Save()
    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Saved, then mirrored under "c_t_ns.dp" like the other check boxes.
    ''' </summary>
    Private Sub CheckBox22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox22.CheckedChanged
        Dim va As String
        If CheckBox22.Checked = True Then
            va = "1"
        Else : va = "0"
        End If
        My.Settings.controlar_tags = va
        My.Settings.Save()

        form1.insertar_Configuracion("c_t_ns.dp", My.Settings.controlar_tags, True)
    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' No filter is set here, so the dialog keeps whatever filter the last advertising browse
        ' set. The path is saved straight away once a file is chosen.
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Unlike the advertising paths, the attachment path is written to the text box and saved
        ' in one step.
        ruta_anexo.Text = OpenFileDialog1.FileName
        My.Settings.ruta_anexo = ruta_anexo.Text
        My.Settings.Save()
    End Sub

    Private Sub CheckBox23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox23.CheckedChanged
        Dim va As String
        If CheckBox23.Checked = True Then
            va = "1"
        Else : va = "0"
        End If
        ' Stored locally only, with no insertar_Configuracion call.
        My.Settings.impri_hoja_alta = va
        My.Settings.Save()
    End Sub
End Class
