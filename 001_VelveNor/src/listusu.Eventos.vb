Partial Public Class listusu

    ' Cada caja de fecha abre su calendario (como en fichtotal y listfich); solo se rellena desde el calendario.
    Private Sub fechalistados1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistados2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.Click
        MC4.Visible = True
    End Sub

    Private Sub Afechalistados1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Afechalistados1.Click
        Amc1.Visible = True
    End Sub

    Private Sub Afechalistados2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Afechalistados2.Click
        Amc2.Visible = True
    End Sub

    Private Sub fechalistadosemp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistadosemp1.Click
        FMC1.Visible = True
    End Sub

    Private Sub fechalistadosemp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistadosemp2.Click
        FMC2.Visible = True
    End Sub

    Private Sub Ifechalistadosemp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ifechalistadosemp1.Click
        IMC1.Visible = True
    End Sub

    Private Sub Ifechalistadosemp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ifechalistadosemp2.Click
        IMC2.Visible = True
    End Sub

    Private Sub vfechalistados1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vfechalistados1.Click
        vmc1.Visible = True
    End Sub

    Private Sub vfechalistados2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vfechalistados2.Click
        vmc2.Visible = True
    End Sub

    ' "<-- Buscar" junto a "Valido Hasta".
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        MC2.Visible = True
    End Sub

    ' Las cajas de fecha y las listas no admiten texto tecleado.
    Private Sub sin_teclado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados1.KeyPress, fechalistados2.KeyPress, Afechalistados1.KeyPress, Afechalistados2.KeyPress, fechalistadosemp2.KeyPress, Ifechalistadosemp1.KeyPress, vfechalistados1.KeyPress, vfechalistados2.KeyPress, clase.KeyPress, pagado.KeyPress, renovar.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub n_sanc_mes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n_sanc_mes.KeyPress
        If SoloNumeros(Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub MC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged, MC1.DateSelected
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC4_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC4.DateChanged, MC4.DateSelected
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged, MC2.DateSelected
        fecha_hasta.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub Amc1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Amc1.DateChanged, Amc1.DateSelected
        Afechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub Amc2_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Amc2.DateChanged, Amc2.DateSelected
        Afechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub FMC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles FMC1.DateChanged, FMC1.DateSelected
        fechalistadosemp1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub FMC2_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles FMC2.DateChanged, FMC2.DateSelected
        fechalistadosemp2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub IMC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles IMC1.DateChanged, IMC1.DateSelected
        Ifechalistadosemp1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub IMC2_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles IMC2.DateChanged, IMC2.DateSelected
        Ifechalistadosemp2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub vmc1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles vmc1.DateChanged, vmc1.DateSelected
        vfechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub vmc2_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles vmc2.DateChanged, vmc2.DateSelected
        vfechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    ' El calendario se cierra al perder el foco.
    Private Sub calendario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus, MC2.LostFocus, MC4.LostFocus, Amc1.LostFocus, Amc2.LostFocus, FMC1.LostFocus, FMC2.LostFocus, IMC1.LostFocus, IMC2.LostFocus, vmc1.LostFocus, vmc2.LostFocus
        CType(sender, Control).Visible = False
    End Sub

    ' Nada que hacer (etiquetas, cambios de texto y de seleccion).
    Private Sub sin_accion(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click, Label5.Click, Label6.Click, Label7.Click, Label8.Click, Label9.Click, Label10.Click, Label11.Click, Afechalistados1.TextChanged, fechalistadosemp1.TextChanged, fechalistadosemp2.TextChanged, n_sanc_mes.TextChanged, clase.SelectedIndexChanged, pagado.SelectedIndexChanged, Activo.CheckedChanged
    End Sub

    ' usuarios deja el ID en cod y arranca Timer1: el primer tick, ya dentro de ShowDialog, carga la ficha.
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        cargar_datos_usuario(cod.Text)
    End Sub

    ' Convertir a HEX: Button9 junto a Ntarjeta, Button8 junto a ntarjeta2 (como en altausuario).
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        convertir_A_hex()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        convertir_A_hex2()
    End Sub

    ' Seleccionar Fotografia / Webcam, como altausuario Button12 / Button11.
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif"
        If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Return
        End If
        cargar_foto(OpenFileDialog1.FileName)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Captura_WebCam.ShowDialog()
        cargar_foto(Captura_WebCam.Label2.Text)
    End Sub

    Private Sub cargar_foto(ByVal ruta As String)
        Try
            PictureBox2.Load(ruta)
            PictureBox2.Width = 100
            PictureBox2.Height = 100
            imagenred.Image = form1.resizeImage_100(ruta)
            Label21.Text = ruta
            nom2.Text = Mid(ruta, 1, Len(ruta) - 4) & "mini" & Mid(ruta, Len(ruta) - 3)
            imagenred.Image.Save(nom2.Text)
            PictureBox2.Load(nom2.Text)
        Catch ex As Exception
            MsgBox("No se cargo la imagen")
            form1.insertar_notificacion("Modificar Usuario - No se cargo la imagen", "0")
        End Try
        Label21.Text = ruta
    End Sub

    ' Buscar de cada pestaña: los listados de form1 leen el codigo y las fechas de este formulario.
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        form1.showgrid_list_cursos_cli(CStr(Val(ComboBox1.Text)), cod.Text, pagado.Text, renovar.Text, domi.Text)
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        form1.showgridacc_usu()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        form1.creartablatempfichajesemparaejados_cli()
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        form1.creartablatinc_USU()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        form1.showgrid4_usu(CStr(Val(local.Text)), CStr(Val(la_tpv.Text)), CStr(Val(vendedor.Text)), cod.Text, False)
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        form1.Exportar(DataGrid4)
    End Sub

    ' Tarjeta (boton) y hoja de alta (Button10) del usuario mostrado: las imprimen las rutinas del
    ' alta (altausuario: dd y Button10) sobre una ficha aparte con sus datos (el alta en curso no se toca).
    Private Function ficha_de_alta() As altausuario
        Dim a As New altausuario
        a.codalta.Text = cod.Text
        a.nombrealta.Text = nombre.Text
        a.apellidosalta.Text = apellidos.Text
        a.dni.Text = dni.Text
        a.direccion.Text = direccion.Text
        a.poblacion.Text = poblacion.Text
        a.n_socio.Text = n_socio.Text
        a.faltaalta.Text = falta.Text
        a.emailalta.Text = email.Text
        a.telefonoalta.Text = telefono.Text
        a.Tcli.Text = Tcli.Text
        a.Ntarjeta.Text = Ntarjeta.Text
        a.PictureBox2.Image = PictureBox2.Image
        Return a
    End Function

    Private Sub boton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boton.Click
        Using a As altausuario = ficha_de_alta()
            a.dd_Click(sender, e)
        End Using
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Using a As altausuario = ficha_de_alta()
            a.imprimir()
        End Using
    End Sub

End Class
