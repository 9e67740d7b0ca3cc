Partial Public Class form1

    ' Contadores de Timer16-21 (restaurar el display de los terminales 10 a 15), como cont_act_desc9.
    Dim cont_act_desc10, cont_act_desc11, cont_act_desc12, cont_act_desc13, cont_act_desc14, cont_act_desc15 As Integer

    Private Sub form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        salir()
        ' salir ends by killing the program's own process by its Windows name, which it doesn't have
        ' under Mono; End does that here (the USB reader loop started at the start never returns).
        End
    End Sub

    ' ---- Menu ----
    Private Sub AltaUsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AltaUsuariosToolStripMenuItem.Click
        Usuarios.realizar_busqueda()
        Usuarios.ShowDialog()
    End Sub

    Private Sub TerminalBiometricoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminalBiometricoToolStripMenuItem.Click
        showgridterminales()
        confiterminal.ShowDialog()
    End Sub

    ' El texto queda en c:\infobspr2\Mensaje.txt para el display de los terminales.
    Private Sub EnviarMensajeAlTerminalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarMensajeAlTerminalToolStripMenuItem.Click
        Escribir_mensaje_Display(InputBox("Mensaje para el display de los terminales", Me.Text))
    End Sub

    Private Sub ModificarCodigoAdministradorYUsuarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarCodigoAdministradorYUsuarioToolStripMenuItem.Click
        codadminusu.ShowDialog()
    End Sub

    Private Sub FichajesEIncidenciasManualesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FichajesEIncidenciasManualesToolStripMenuItem.Click
        fichajes_man_C()
    End Sub

    ' El mismo localizador que confiterminal.Button4.
    Private Sub SLKServicioLocalizacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SLKServicioLocalizacionToolStripMenuItem.Click
        Try
            Shell(AppPath + "\Resources\" + "Ksearch.exe", AppWinStyle.MinimizedFocus)
        Catch ex As Exception
            MsgBox("Error " + ex.ToString())
            insertar_notificacion("Error " + ex.ToString(), "0")
        End Try
    End Sub

    Private Sub VerEstadoDePuertasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerEstadoDePuertasToolStripMenuItem.Click
        estado_puertas()
        ventcontrol.Show()
    End Sub

    Private Sub DepartamentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartamentoToolStripMenuItem.Click
        showgriddepartamentos()
        departamentos.ShowDialog()
    End Sub

    Private Sub SeccionesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeccionesToolStripMenuItem1.Click
        llenardepartamentos()
        showgridsecciones()
        secciones.ShowDialog()
    End Sub

    Private Sub ListadoDeFichajesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeFichajesToolStripMenuItem.Click
        llenarusuarios()
        listfich.ShowDialog()
    End Sub

    Private Sub ListadoDeFichajesEmparejadosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeFichajesEmparejadosToolStripMenuItem1.Click
        llenarusuarios()
        llenardepartamentos()
        fichemp.ShowDialog()
    End Sub

    Private Sub ListadoDeFichajesTotalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeFichajesTotalesToolStripMenuItem.Click
        fich_tot_sec()
    End Sub

    Private Sub EmpleadosTrabajandoActualmenteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpleadosTrabajandoActualmenteToolStripMenuItem1.Click
        show_monitorizacion()
        show_monitorizacion_ent()
        Monitorizazion_de_Empleados.ShowDialog()
    End Sub

    Private Sub TiposDeIncidenciasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeIncidenciasToolStripMenuItem.Click
        SHOWDATAinci()
        tipoinici.ShowDialog()
    End Sub

    Private Sub TiposDeIncidenciasTemporizadasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeIncidenciasTemporizadasToolStripMenuItem.Click
        SHOWDATAincitemp()
        tipincitemp.ShowDialog()
    End Sub

    Private Sub ListadoDeIncidenciasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeIncidenciasToolStripMenuItem1.Click
        llenarusuarios()
        Listadoinci.ShowDialog()
    End Sub

    Private Sub ListadoDeIncidenciasTotalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeIncidenciasTotalesToolStripMenuItem.Click
        fich_tot_inc_c()
    End Sub

    Private Sub EmpleadosEnIncidenciaActualementeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpleadosEnIncidenciaActualementeToolStripMenuItem.Click
        empleinci.ShowDialog()
    End Sub

    Private Sub NuevoHorarioToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoHorarioToolStripMenuItem1.Click
        Nhorario.ShowDialog()
    End Sub

    Private Sub ListadoDeHorariosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeHorariosToolStripMenuItem1.Click
        llenarnumhorarios()
        listhorarios.ShowDialog()
    End Sub

    Private Sub AcercaDeDCPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeDCPToolStripMenuItem.Click
        acercade.ShowDialog()
    End Sub

    Private Sub AyudaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaToolStripMenuItem1.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub RegistrarDCPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrarDCPToolStripMenuItem.Click
        ' Desde el menu la prueba ya empezo (o el programa esta registrado): no se empieza otra.
        registro.Button3.Enabled = False
        registro.ShowDialog()
    End Sub

    Private Sub VerVentanaEventosInicioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerVentanaEventosInicioToolStripMenuItem.Click
        ' Timer1 closes it, as at the start.
        inicio.Timer1.Enabled = True
        inicio.Show()
    End Sub

    Private Sub ListadoDeÚltimasActualizacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeÚltimasActualizacionesToolStripMenuItem.Click
        revisar_Actualizacion()
        Actualizacion.Show()
    End Sub

    ' ---- Botones ----
    ' "Ok" de "Tarjeta de Proximidad Desconocida" y de "Comprobacion de Huellas".
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        GroupBox2.Visible = False
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        GroupBox1.Visible = False
    End Sub

    ' "Limpiar" de las etiquetas desconocidas y de los avisos de bateria.
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ListBox6.Items.Clear()
        reg_listbox6.Text = ListBox6.Items.Count
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ListBox7.Items.Clear()
    End Sub

    ' Hamster II (USB): fichaje o incidencia con la huella, como Comprobacion de Huellas.
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        fichaje_hamster("Fichaje")
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        fichaje_hamster("Incidencia")
    End Sub

    Private Sub fichaje_hamster(ByVal que As String)
        textcompro.Text = ""
        tipo = que
        UserIdentify(NSDK.NDSK_GetHuella)
    End Sub

    ' "Mas info" del aviso de renovacion: la web oficial.
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        WebOficialDeVelveNorToolStripMenuItem_Click(sender, e)
    End Sub

    ' ---- Temporizadores ----
    ' Fin de la espera entre dos huellas del Hamster II (hamster_II_Activo).
    Private Sub Timer29_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer29.Tick
        Timer29.Enabled = False
    End Sub

    ' Timer16-21: como Timer12-15, devuelven el display de los terminales 10-15 a su texto de reposo.
    Private Sub restaurar_display(ByVal t As Timer, ByVal tu As Control, ByRef cont As Integer, ByVal desc As Control, ByVal ctl As KNet.BioNet, ByVal n As String)
        If Timer_revision_timers.Enabled = True Then tu.BackColor = Color.DarkGreen : Refresh()
        cont = cont + 1
        If cont = My.Settings.tiempo_display_t1 Then
            Try
                ctl.WriteDisplay(StringLen20(desc.Text) & StringLen20("BS PRO2-" & n & " " & distrib))
            Catch ex As Exception
            End Try
            cont = 0
            t.Enabled = False
        End If
        If Timer_revision_timers.Enabled = True Then tu.BackColor = Color.Red : Refresh()
    End Sub

    Private Sub Timer16_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer16.Tick
        restaurar_display(Timer16, tu_16, cont_act_desc10, desc10, KBIOMAXctl10, "10")
    End Sub

    Private Sub Timer17_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer17.Tick
        restaurar_display(Timer17, tu_17, cont_act_desc11, desc11, KBIOMAXctl11, "11")
    End Sub

    Private Sub Timer18_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer18.Tick
        restaurar_display(Timer18, tu_18, cont_act_desc12, desc12, KBIOMAXctl12, "12")
    End Sub

    Private Sub Timer19_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer19.Tick
        restaurar_display(Timer19, tu_19, cont_act_desc13, desc13, KBIOMAXctl13, "13")
    End Sub

    Private Sub Timer20_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer20.Tick
        restaurar_display(Timer20, tu_20, cont_act_desc14, desc14, KBIOMAXctl14, "14")
    End Sub

    Private Sub Timer21_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer21.Tick
        restaurar_display(Timer21, tu_21, cont_act_desc15, desc15, KBIOMAXctl15, "15")
    End Sub

    ' ---- Terminales ----
    Private Sub KBIOMAXctl7_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl7.AnsInputFP
        TrataFP7(Ins, Data)
    End Sub

    ' Como KBIOMAXctl6_AnsInputUART.
    Private Sub KBIOMAXctl7_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl7.AnsInputUART
        act_T7.BackColor = Color.Green
        N_e_T7.Text = Int(N_e_T7.Text) + 1
        Refresh()
        Dim tipo_lector_rfid As Byte
        If rfact_7.Text = "1" Then
            tipo_lector_rfid = KBIOMAXctl7.ActivateRelay(Val(tipo_term.n_r_rfid_7.SelectedIndex), Val(tipo_term.s_r_rfid_7.Text) * 10)
            If My.Settings.Modo_Archivo_RFID = "1" Then
                Escribir_Archivo_tag(z_rfid_7.Text + Mid(Data, 1, 21) + IE_rfid_7.Text + "7")
            Else
                gestion_lectura_tag(z_rfid_7.Text, Data, IE_rfid_7.Text, "7")
            End If
        Else
            TrataFP7(Ins, Data)
        End If
        act_T7.BackColor = Color.White
    End Sub

    ' Errores de trama del terminal: se anotan como notificacion, como TCPClose/TCPError.
    Private Sub KBIOMAXctl1_Error() Handles KBIOMAXctl1.ErrOpCode, KBIOMAXctl1.FrameError, KBIOMAXctl1.NodeTimeOut
        insertar_notificacion("K_1_Error_Trama", "1")
    End Sub

    Private Sub KBIOMAXctl2_Error() Handles KBIOMAXctl2.ErrOpCode, KBIOMAXctl2.FrameError, KBIOMAXctl2.NodeTimeOut
        insertar_notificacion("K_2_Error_Trama", "1")
    End Sub

    Private Sub KBIOMAXctl3_Error() Handles KBIOMAXctl3.ErrOpCode, KBIOMAXctl3.FrameError, KBIOMAXctl3.NodeTimeOut
        insertar_notificacion("K_3_Error_Trama", "1")
    End Sub

    Private Sub KBIOMAXctl4_Error() Handles KBIOMAXctl4.ErrOpCode, KBIOMAXctl4.FrameError, KBIOMAXctl4.NodeTimeOut
        insertar_notificacion("K_4_Error_Trama", "1")
    End Sub

    Private Sub KBIOMAXctl5_Error() Handles KBIOMAXctl5.ErrOpCode, KBIOMAXctl5.FrameError, KBIOMAXctl5.NodeTimeOut
        insertar_notificacion("K_5_Error_Trama", "1")
    End Sub

    Private Sub KBIOMAXctl6_Error() Handles KBIOMAXctl6.ErrOpCode, KBIOMAXctl6.FrameError, KBIOMAXctl6.NodeTimeOut
        insertar_notificacion("K_6_Error_Trama", "1")
    End Sub

    Private Sub KBIOMAXctl7_Error() Handles KBIOMAXctl7.ErrOpCode, KBIOMAXctl7.FrameError, KBIOMAXctl7.NodeTimeOut
        insertar_notificacion("K_7_Error_Trama", "1")
    End Sub

End Class
