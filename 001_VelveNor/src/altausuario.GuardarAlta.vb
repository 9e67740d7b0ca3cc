' Runs the new-member sign-up form. Key filters limit what the two password boxes accept, and the
' date box blocks typing and reveals MC1. One click handler, shared by two buttons, validates,
' saves and resets the form in a fixed order: field checks, optional card conversion and trimming,
' duplicate card and DNI lookups, invoice prefill, optional sheet print, then the save through
' form1, the course and top-up dialogs, ticket close and database save. Only after all of that
' does it clear the fields and hide the form. dd_Click separately prints through the configured
' printer.
Imports NITGEN.SDK.NBioBSP.NBioAPI
Imports System.Web
Partial Public Class altausuario
    Inherits System.Windows.Forms.Form

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Asc gives the key's character code. SoloNumeros maps it, and any key that maps to 0 is
        ' swallowed by setting Handled, so it never reaches the box.
        Dim numero As Short = Asc(e.KeyChar)
        numero = listusu.SoloNumeros(numero)
        If numero = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox1_StyleChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Dim numero As Short = Asc(e.KeyChar)
        ' Same filter as the first password box, so both boxes accept the same keys and the match
        ' check in the save handler compares like with like.
        numero = listusu.SoloNumeros(numero)
        If numero = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
    End Sub

    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Validates the form, saves the new member, runs the course and top-up dialogs, then resets
    ''' every field for the next sign-up. "Guardar Usuario" (Button2) does the same without the
    ''' course dialog. Each failed check shows a message, logs a notification
    ''' with code "0" and returns before anything is saved or printed.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click, Button2.Click
        'Comprobar que hay nombre
        If nombrealta.Text = "" Then

            MsgBox("Introduca Nombre")
            form1.insertar_notificacion("Alta de Usuario- Introduzca Nombre", "0")

            Exit Sub
        End If
        'Comprobaciones
        'comprobamos que este escogido el departamento
        If departamentoALTA.SelectedIndex = 0 Or departamentoALTA.SelectedIndex < 0 Then
            MsgBox("Seleccione Departamento")
            form1.insertar_notificacion("Alta de Usuario - Seleccione Departamento", "0")

            Exit Sub
        End If
        'Comprobar que hay seccion
        If seccionalta.SelectedIndex = 0 Or seccionalta.SelectedIndex < 0 Then
            MsgBox("Seleccione Seccion")
            form1.insertar_notificacion("Alta de Usuario - Seleccione Seccion", "0")


            Exit Sub
        End If
        ' The setting decides which list is mandatory. Calendar mode requires calendario, and any
        ' other value requires horarioALTA instead, never both.
        If My.Settings.Usar_calendario = "1" Then
            If calendario.SelectedIndex = 0 Or calendario.SelectedIndex < 0 Then
                MsgBox("Seleccione Calendario")
                form1.insertar_notificacion("Alta Usuario - Seleccione Calendario", "0")

                Exit Sub
            End If
        Else
            If horarioALTA.SelectedIndex = 0 Or horarioALTA.SelectedIndex < 0 Then
                MsgBox("Seleccione Horario")
                form1.insertar_notificacion("Alta Usuario - Seleccione Horario", "0")

                Exit Sub
            End If
        End If
        ' Both boxes empty passes this check, so a member can be saved without a password.
        If TextBox1.Text <> TextBox2.Text Then
            MsgBox("Los password no coinciden")
            form1.insertar_notificacion("Alta Usuario - Los password no coinciden", "0")
            Exit Sub

        End If
        If TextBox1.Text <> TextBox2.Text Then
            MsgBox("Los password no coinciden")
            form1.insertar_notificacion("Alta Usuario - Los password no coinciden", "0")
            Exit Sub

        End If
        'Comprobar que hay fecha hasta previsto
        If fecha_hasta.Text = "" Then
            MsgBox("Seleccione una fecha de 'Valido Hasta'")
            form1.insertar_notificacion("Alta Usuario - Seleccione una fecha de 'Valido Hasta'", "0")

            Exit Sub

        End If
        ' If modo hexadecimal y convertirlo en a hexadecimal
        If My.Settings.con_hex_alta = "1" Then
            convertir_A_hex()
            convertir_A_hex2()

        End If

        ' Si la tarjeta está marcada con -d cambiar:
        If My.Settings.modifi_long_tarj = "1" Then
            ' An empty card number skips trimming entirely. The later duplicate check also skips
            ' empty cards, so a member may be saved with no card.
            If Not Ntarjeta.Text = "" Then
                ' Strips one leading character per pass until the card number has the configured
                ' length. For example, with a length setting of 8, "0012345678" loses two leading
                ' characters and becomes "12345678". A card number already at or under the
                ' configured length is left as it is.
                Do While Len(Ntarjeta.Text) > Int(My.Settings.modifi_long_tarj_cant)
                    Dim trimos As Integer = Len(Ntarjeta.Text)
                    Try
                        ' Mid from position 2 drops the first character. If that ever throws, the
                        ' loop stops and the number keeps its current length.
                        Ntarjeta.Text = Mid(Ntarjeta.Text, 2, trimos - 1)
                    Catch
                        Exit Do
                    End Try


                Loop
            End If
        End If
        'comprobamos que no hay nadie con este mismo numero de Tarjeta
        If Not Ntarjeta.Text = "" And form1.ex_TAR_cli(Ntarjeta.Text) > 0 Then
            MsgBox("Ya existe un cliente con ese Nº de Tarjeta")
            form1.insertar_notificacion("Alta Usuario - Ya existe un cliente con esa tarjeta ", "0")
            Exit Sub
        End If
        ' The second card is checked against the same lookup as the first card.
        If Not ntarjeta2.Text = "" And form1.ex_TAR_cli(ntarjeta2.Text) > 0 Then
            MsgBox("Ya existe un cliente con ese Nº de Tarjeta 2")
            form1.insertar_notificacion("Alta Usuario - Ya existe un cliente con ese Numero de Tarjeta 2  ", "0")

            Exit Sub
        End If
        'comprobamos que no hay nadie con este mismo numero de DNI
        If Not dni.Text = "" And form1.ex_dni_cli(dni.Text) > 0 Then
            MsgBox("Ya existe un cliente con ese DNI / CIF / NIF")
            form1.insertar_notificacion("Alta Usuario = Ya existe un cliente con ", "0")
            Exit Sub
        End If
        Try


            ' Copies the member's code, names, DNI and the dd text into the invoice form only when
            ' form1 is in fill-invoice mode. Any exception is swallowed so the save still
            ' proceeds.
            If form1.modo_rellenar_dat_fact = True Then
                crear_factura.ID_CLI.Text = codalta.Text
                crear_factura.APE_CLI.Text = apellidosalta.Text
                crear_factura.DNI_CLI.Text = dni.Text
                crear_factura.DIRECC_CLI.Text = dd.Text
                crear_factura.N_CLI.Text = nombrealta.Text
            End If
        Catch ex As Exception

        End Try
        ' Printing happens before the save, so a sheet can come out even if the save below fails.
        If impr_hoja.Checked = True Then
            imprimir()
        End If
        ' ultid is called here before the save and again at the very end of the handler.
        form1.ultid()
        form1.llenartipos_cursos_auntarse_usuario()
        Apuntar_usuario_acurso.cod.Text = codalta.Text

        Apuntar_usuario_acurso.nombre.Text = nombrealta.Text
        Apuntar_usuario_acurso.apellidos.Text = apellidosalta.Text
        ' The course dialog receives the "valid until" date checked earlier as its leave date.
        Apuntar_usuario_acurso.fecha_baja = fecha_hasta.Text
        form1.iniciar_basico_de_la_tpv()

        ' The photo path comes from OpenFileDialog1.FileName. It is cleared during the reset
        ' below, so this save must come first.
        form1.Guardaralta(codalta.Text, OpenFileDialog1.FileName)

        ' Button2 shares this handler but skips the course dialog. Only Button4 shows it, with
        ' Apuntase_a_curso kept topmost while the modal dialog is open.
        If sender IsNot Button2 Then
            Apuntase_a_curso.TopMost = True
            Apuntar_usuario_acurso.ShowDialog()
            Apuntase_a_curso.TopMost = False
        End If
        Try
            'si no esta en modo domiciliacion y el tpv esta disponible
            If My.Settings.modo_domiciliacion = False And My.Settings.usar_tpv = True Then
                'primero previapida para la recarga del sistema de TPV

                recargar.cliente.Text = nombrealta.Text
                recargar.saldo.Text = "0,00"
                recargar.codigo.Text = codalta.Text
                recargar.ShowDialog()
            Else

            End If
        Catch ex As Exception

        End Try

        ' The ticket is closed and the database saved only after both dialogs have returned.
        tpv.accion_Cerrar_Ticket()
        form1.cmdSaveDB_Click()
        'vaciar datos
        codalta.Text = ""
        nombrealta.Text = ""
        administrador.Checked = False
        apellidosalta.Text = ""
        OpenFileDialog1.FileName = ""
        PictureBox2.Image = Nothing
        telefonoalta.Text = ""
        ' Unlike the other fields, the sign-up date is reset to today's date as yyyy-MM-dd rather
        ' than to empty, because its box blocks typing.
        faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
        emailalta.Text = ""
        max_Acc_dia.Text = "0"
        max_Acc_mes.Text = "0"
        CARGOALTA.Text = ""
        INFOEXTRAALTA.Text = ""
        TextBox1.Text = ""
        ' HUELLA_FIR is a shared member rather than a control, so it is cleared as well and the
        ' next sign-up does not carry the previous value.
        HUELLA_FIR = ""


        TextBox2.Text = ""


        direccion.Text = ""
        n_socio.Text = ""
        poblacion.Text = ""
        Ntarjeta.Text = ""
        phn.Text = "0"
        phe.Text = "0"
        desc_banco.Text = ""
        max_Acc_sema.Text = "0"
        entidad.Text = ""
        oficina.Text = ""
        dc.Text = ""
        ntarjeta2.Text = ""
        ncuenta.Text = ""
        dni.Text = ""
        ANACIMIENTOALTA.Text = ""
        ' Resetting to index 0 puts both lists back into the "nothing chosen" state that
        ' validation rejects.
        departamentoALTA.SelectedIndex = 0
        seccionalta.SelectedIndex = 0
        ' Only the set of controls for the active mode is reset: calendar codes, lists and years
        ' in calendar mode, the schedule lists otherwise.
        If My.Settings.Usar_calendario = True Then
            cod_calendario.Text = "0000"
            cod_Calendario_az1.Text = "0000"
            cod_Calendario_az2.Text = "0000"
            cod_Calendario_az3.Text = "0000"
            cod_Calendario_az4.Text = "0000"
            cod_Calendario_az5.Text = "0000"
            cod_Calendario_az6.Text = "0000"
            cod_Calendario_az7.Text = "0000"
            cod_Calendario_az8.Text = "0000"
            cod_Calendario_az9.Text = "0000"
            cod_Calendario_az10.Text = "0000"
            cod_Calendario_az11.Text = "0000"
            cod_Calendario_az12.Text = "0000"
            cod_Calendario_az13.Text = "0000"
            cod_Calendario_az14.Text = "0000"
            cod_Calendario_az15.Text = "0000"
            Calendario_az1.SelectedIndex = 0
            Calendario_az2.SelectedIndex = 0
            Calendario_az3.SelectedIndex = 0
            Calendario_az4.SelectedIndex = 0
            Calendario_az5.SelectedIndex = 0
            Calendario_az6.SelectedIndex = 0
            Calendario_az7.SelectedIndex = 0
            Calendario_az8.SelectedIndex = 0
            Calendario_az9.SelectedIndex = 0
            Calendario_az10.SelectedIndex = 0
            Calendario_az11.SelectedIndex = 0
            Calendario_az12.SelectedIndex = 0
            Calendario_az13.SelectedIndex = 0
            Calendario_az14.SelectedIndex = 0
            Calendario_az15.SelectedIndex = 0
            año_az1.Text = "0000"
            año_az2.Text = "0000"
            año_az3.Text = "0000"
            año_az4.Text = "0000"
            año_az5.Text = "0000"
            año_az6.Text = "0000"
            año_az7.Text = "0000"
            año_az8.Text = "0000"
            año_az9.Text = "0000"
            año_az10.Text = "0000"
            año_az11.Text = "0000"
            año_az12.Text = "0000"
            año_az13.Text = "0000"
            año_az14.Text = "0000"
            año_az15.Text = "0000"
        Else
            hz1.SelectedIndex = 0
            hz2.SelectedIndex = 0
            hz3.SelectedIndex = 0
            hz4.SelectedIndex = 0
            hz5.SelectedIndex = 0
            hz6.SelectedIndex = 0
            hz7.SelectedIndex = 0
            hz8.SelectedIndex = 0
            hz9.SelectedIndex = 0
            hz10.SelectedIndex = 0
            hz11.SelectedIndex = 0
            hz12.SelectedIndex = 0
            hz13.SelectedIndex = 0
            hz14.SelectedIndex = 0
            hz15.SelectedIndex = 0
        End If
        'uncheck zonas
        az1.Checked = False
        az2.Checked = False
        az3.Checked = False
        az4.Checked = False
        az5.Checked = False
        az6.Checked = False
        az7.Checked = False
        az8.Checked = False
        az9.Checked = False
        az10.Checked = False
        az11.Checked = False
        az12.Checked = False
        az13.Checked = False
        az14.Checked = False
        az15.Checked = False
        ' The grid is refreshed before the form hides. Hide keeps the instance, so its cleared
        ' fields remain for the next use.
        form1.showgrid()
        Me.Hide()
        'refrescar la pantalla principal para que salga el ultimo clietne dado de alta en altausuario
        CheckBox2.Checked = False
        ' The seller-identification prompt runs only when stpv and the TPV setting are both "1"
        ' and tpv.ide_cama is not "1". stpv is then set to "0", so the prompt does not repeat
        ' until something sets it again.
        If stpv.Text = "1" And My.Settings.usar_tpv = "1" Then
            If Not tpv.ide_cama.Text = "1" Then
                entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
                entrdat.entdatos(tpv.nt, tpv, 1)
            End If
        End If
        stpv.Text = "0"
        form1.ultid()


    End Sub


    Private Sub fecha_hasta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MC2.Visible = True

    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Replaces each typed character with Chr(0), so typing is not accepted. Values reach this
        ' box from code instead.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub faltaalta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles faltaalta.Click
        ' Clicking the box makes MC1 visible. Together with the key block below, this keeps the
        ' box from being typed into.
        MC1.Visible = True
    End Sub

    Private Sub faltaalta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles faltaalta.KeyPress
        ' Blocks typing in the sign-up date box. Its value comes from code, such as the reset to
        ' today's date in the save handler.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub faltaalta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles faltaalta.TextChanged

    End Sub


    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click

    End Sub

    Friend Sub dd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dd.Click
        ' An empty printer setting or "Ninguna" both mean no printer is chosen, and the handler
        ' stops before building a document.
        If My.Settings.impresora = "" Or My.Settings.impresora = "Ninguna" Then
            MsgBox("Por favor, primero seleccione impresora")
            form1.insertar_notificacion("Alta Usuario - por favor seleccione impresora primero ", "0")

            Exit Sub
        End If

        Dim impresora As New System.Drawing.Printing.PrintDocument
        impresora.PrinterSettings.PrinterName = My.Settings.impresora

        ' A new PrintDocument is built on every click and prt_PrintPage is attached to it, so the
        ' page content comes from that handler and it is attached only once per document.
        AddHandler impresora.PrintPage, AddressOf Me.prt_PrintPage

        Try
            ' Prints the document.

            impresora.Print()
        Catch ex As Exception
            ' Any print failure is shown in full as a message box instead of being thrown.
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
