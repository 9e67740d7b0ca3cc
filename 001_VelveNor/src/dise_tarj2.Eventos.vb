Partial Public Class dise_tarj2

    ' Campos 1 a 7 y codigo de barras: visibilidad, como ToolStripMenuItem8 (campo 8).
    Private Sub visibilidad(ByVal item As ToolStripMenuItem, ByVal campo As Control, ByVal ajuste As String)
        item.Checked = Not item.Checked
        campo.Visible = item.Checked
        My.Settings.Item(ajuste) = item.Checked
        My.Settings.Save()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        visibilidad(ToolStripMenuItem2, Nombre, "visi_nom")
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        visibilidad(ToolStripMenuItem1, Apellidos, "visi_apell")
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        visibilidad(ToolStripMenuItem3, id_cliente, "visi_id_cli")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        visibilidad(ToolStripMenuItem4, n_socio, "visi_n_soc")
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        visibilidad(ToolStripMenuItem5, f_alta, "visi_f_alta")
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        visibilidad(ToolStripMenuItem6, email, "visi_email")
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        visibilidad(ToolStripMenuItem15, telefono, "visi_tele")
    End Sub

    Private Sub CodigoDeBarrasDelNºDeSocioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodigoDeBarrasDelNºDeSocioToolStripMenuItem.Click
        visibilidad(CodigoDeBarrasDelNºDeSocioToolStripMenuItem, Codigo_barras_n_socio, "visi_c_b_ns")
    End Sub

    ' Fuente y tamaño de los campos 1 a 7, como ToolStripComboBox15/16 (campo 8): el indice 0 no cambia nada.
    Private Sub fuente(ByVal combo As ToolStripComboBox, ByVal campo As Control, ByVal ajuste As String, ByVal clave As String)
        If combo.SelectedIndex <> 0 Then
            My.Settings.Item(ajuste) = combo.SelectedItem.ToString
            My.Settings.Save()
            Try
                campo.Font = New Font(CStr(My.Settings.Item("t_fuen_" & clave)), CSng(My.Settings.Item("tama_fuen_" & clave)))
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        fuente(ToolStripComboBox2, Nombre, "t_fuen_nom", "nom")
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        fuente(ToolStripComboBox1, Nombre, "tama_fuen_nom", "nom")
    End Sub

    Private Sub ToolStripComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox3.SelectedIndexChanged
        fuente(ToolStripComboBox3, Apellidos, "t_fuen_apell", "apell")
    End Sub

    Private Sub ToolStripComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged
        fuente(ToolStripComboBox4, Apellidos, "tama_fuen_apell", "apell")
    End Sub

    Private Sub ToolStripComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox5.SelectedIndexChanged
        fuente(ToolStripComboBox5, id_cliente, "t_fuen_id_cli", "id_cli")
    End Sub

    Private Sub ToolStripComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox6.SelectedIndexChanged
        fuente(ToolStripComboBox6, id_cliente, "tama_fuen_id_cli", "id_cli")
    End Sub

    Private Sub ToolStripComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox7.SelectedIndexChanged
        fuente(ToolStripComboBox7, n_socio, "t_fuen_n_soc", "n_soc")
    End Sub

    Private Sub ToolStripComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox8.SelectedIndexChanged
        fuente(ToolStripComboBox8, n_socio, "tama_fuen_n_soc", "n_soc")
    End Sub

    Private Sub ToolStripComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox9.SelectedIndexChanged
        fuente(ToolStripComboBox9, f_alta, "t_fuen_f_alta", "f_alta")
    End Sub

    Private Sub ToolStripComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox10.SelectedIndexChanged
        fuente(ToolStripComboBox10, f_alta, "tama_fuen_f_alta", "f_alta")
    End Sub

    Private Sub ToolStripComboBox11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox11.SelectedIndexChanged
        fuente(ToolStripComboBox11, email, "t_fuen_email", "email")
    End Sub

    Private Sub ToolStripComboBox12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox12.SelectedIndexChanged
        fuente(ToolStripComboBox12, email, "tama_fuen_email", "email")
    End Sub

    Private Sub ToolStripComboBox13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox13.SelectedIndexChanged
        fuente(ToolStripComboBox13, telefono, "t_fuen_tele", "tele")
    End Sub

    Private Sub ToolStripComboBox14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox14.SelectedIndexChanged
        fuente(ToolStripComboBox14, telefono, "tama_fuen_tele", "tele")
    End Sub

    ' Solo se elige de la lista.
    Private Sub ToolStripComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripComboBox1.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ' Nada que hacer al pulsar o escribir en las cajas: "Establecer" aplica las coordenadas (como ToolStripComboBox15_Click).
    Private Sub sin_accion(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.Click, ToolStripComboBox2.Click, ToolStripComboBox7.Click, ToolStripComboBox9.Click, ToolStripComboBox10.Click, ToolStripComboBox11.Click, ToolStripComboBox12.Click, ToolStripComboBox13.Click, ToolStripComboBox14.Click, ToolStripTextBox1.Click, ToolStripTextBox1.TextChanged, ToolStripTextBox2.Click, ToolStripTextBox2.TextChanged, ToolStripTextBox3.Click, ToolStripTextBox3.TextChanged, ToolStripTextBox4.TextChanged, ToolStripTextBox5.TextChanged, ToolStripTextBox6.Click, ToolStripTextBox6.TextChanged, ToolStripTextBox7.Click, ToolStripTextBox7.TextChanged, ToolStripTextBox8.Click, ToolStripTextBox8.TextChanged, ToolStripTextBox9.Click, ToolStripTextBox9.TextChanged, ToolStripTextBox10.Click, ToolStripTextBox10.TextChanged, ToolStripTextBox11.Click, ToolStripTextBox11.TextChanged, ToolStripTextBox12.Click, ToolStripTextBox12.TextChanged, ToolStripTextBox15.Click, ToolStripTextBox15.TextChanged, ToolStripTextBox16.Click, ToolStripTextBox16.TextChanged, ToolStripTextBox17.Click, ToolStripTextBox17.TextChanged, ToolStripTextBox18.Click, ToolStripTextBox18.TextChanged, ToolStripTextBox19.Click, ToolStripTextBox19.TextChanged, ToolStripTextBox20.Click, ToolStripTextBox21.Click, ToolStripTextBox21.TextChanged, ToolStripTextBox22.Click, ToolStripTextBox22.TextChanged
    End Sub

    Private Sub fondo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles fondo.Paint
    End Sub

    ' Coordenadas X / Y de cada campo: "Establecer" lo coloca ahi.
    Private Sub establecer(ByVal campo As Control, ByVal x As ToolStripTextBox, ByVal y As ToolStripTextBox)
        Try
            campo.Location = New Point(Int(x.Text), Int(y.Text))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub EstablecerToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecerToolStripMenuItem6.Click
        establecer(Nombre, ToolStripTextBox1, ToolStripTextBox2)
    End Sub

    Private Sub EstablecerToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecerToolStripMenuItem5.Click
        establecer(Apellidos, ToolStripTextBox3, ToolStripTextBox4)
    End Sub

    Private Sub EstablecerToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecerToolStripMenuItem4.Click
        establecer(id_cliente, ToolStripTextBox5, ToolStripTextBox6)
    End Sub

    Private Sub EstablecimientoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecimientoToolStripMenuItem2.Click
        establecer(n_socio, ToolStripTextBox7, ToolStripTextBox8)
    End Sub

    Private Sub EstablecimientoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecimientoToolStripMenuItem1.Click
        establecer(f_alta, ToolStripTextBox9, ToolStripTextBox10)
    End Sub

    Private Sub EstablecimientoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecimientoToolStripMenuItem.Click
        establecer(email, ToolStripTextBox11, ToolStripTextBox12)
    End Sub

    Private Sub EstablecerToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecerToolStripMenuItem3.Click
        establecer(telefono, ToolStripTextBox13, ToolStripTextBox14)
    End Sub

    Private Sub EstablecerToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecerToolStripMenuItem2.Click
        establecer(t_cliente, ToolStripTextBox15, ToolStripTextBox16)
    End Sub

    Private Sub EstablecerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecerToolStripMenuItem1.Click
        establecer(empresa, ToolStripTextBox17, ToolStripTextBox18)
    End Sub

    Private Sub EstablecerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecerToolStripMenuItem.Click
        establecer(establecimiento, ToolStripTextBox19, ToolStripTextBox20)
    End Sub

    Private Sub EstablecimientoToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecimientoToolStripMenuItem3.Click
        establecer(foto, ToolStripTextBox21, ToolStripTextBox22)
    End Sub

    Private Sub ToolStripMenuItem52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem52.Click
        establecer(Codigo_barras_n_socio, ToolStripTextBox23, ToolStripTextBox24)
    End Sub

    ' Reset Posicion: la posicion de diseño de cada campo (como los campos 1 y 2).
    Private Sub ResetPosicionToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPosicionToolStripMenuItem2.Click
        id_cliente.Location = New Point(3, 32)
    End Sub

    Private Sub ResetPosicionToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPosicionToolStripMenuItem3.Click
        n_socio.Location = New Point(3, 48)
    End Sub

    Private Sub ResetPosicionToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPosicionToolStripMenuItem4.Click
        f_alta.Location = New Point(3, 64)
    End Sub

    Private Sub ResetPosicionToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPosicionToolStripMenuItem5.Click
        email.Location = New Point(3, 80)
    End Sub

    Private Sub ResetPosicionToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPosicionToolStripMenuItem6.Click
        telefono.Location = New Point(7, 96)
    End Sub

    Private Sub ResetPosicionToolStripMenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPosicionToolStripMenuItem7.Click
        t_cliente.Location = New Point(3, 112)
    End Sub

    Private Sub ResetPosicionToolStripMenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPosicionToolStripMenuItem8.Click
        empresa.Location = New Point(3, 128)
    End Sub

    Private Sub ResetPosicionToolStripMenuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPosicionToolStripMenuItem9.Click
        establecimiento.Location = New Point(3, 144)
    End Sub

    Private Sub ResetPosicionToolStripMenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPosicionToolStripMenuItem10.Click
        foto.Location = New Point(227, 3)
    End Sub

    Private Sub ToolStripMenuItem49_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem49.Click
        Codigo_barras_n_socio.Location = New Point(6, 163)
    End Sub

    ' Barra de estado: campo pulsado y sus coordenadas.
    Private Sub Nombre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nombre.Click
        lblStatus.Text = Nombre.Name
    End Sub

    Private Sub Nombre_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nombre.Move
        coord.Text = "(" & Nombre.Left & "," & Nombre.Top & ")"
    End Sub

    ' Guardar Posiciones / Imprimir Prueba / Salir.
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        guardar_Cambios()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then PrintDocument1.PrinterSettings.PrinterName = My.Settings.impresora
        PrintDocument1.Print()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim tarjeta As New Bitmap(fondo.Width, fondo.Height)
        fondo.DrawToBitmap(tarjeta, New Rectangle(0, 0, fondo.Width, fondo.Height))
        ' Mono dibuja solo el panel: cada campo visible se dibuja encima en su sitio, del fondo al frente.
        Using g As Graphics = Graphics.FromImage(tarjeta)
            For i As Integer = fondo.Controls.Count - 1 To 0 Step -1
                Dim campo As Control = fondo.Controls(i)
                If campo.Visible Then
                    Using b As New Bitmap(campo.Width, campo.Height)
                        campo.DrawToBitmap(b, New Rectangle(0, 0, campo.Width, campo.Height))
                        g.DrawImage(b, campo.Left, campo.Top)
                    End Using
                End If
            Next
        End Using
        e.Graphics.DrawImage(tarjeta, 0, 0)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ' Posiciones de los campos a My.Settings (las lee cargar_posiciones).
    Public Sub guardar_Cambios()
        Dim campos() As Control = {Nombre, Apellidos, id_cliente, n_socio, f_alta, email, telefono, t_cliente, empresa, establecimiento, foto, Codigo_barras_n_socio}
        Dim claves() As String = {"nom", "apell", "id_cli", "n_soc", "f_alta", "email", "tele", "t_cli", "empre", "esta", "foto", "c_b_ns"}
        For i As Integer = 0 To campos.Length - 1
            My.Settings.Item(claves(i) & "_x") = CStr(campos(i).Left)
            My.Settings.Item(claves(i) & "_y") = CStr(campos(i).Top)
        Next
        My.Settings.Save()
    End Sub

    ' Los campos de la tarjeta (no el fondo) se arrastran con Control_MouseDown / Control_MouseMove.
    Private Sub AsignarEventos(ByVal padre As Control)
        For Each c As Control In padre.Controls
            If c.Parent Is fondo And c IsNot PictureBox1 Then
                AddHandler c.MouseDown, AddressOf Control_MouseDown
                AddHandler c.MouseMove, AddressOf Control_MouseMove
            End If
            AsignarEventos(c)
        Next
    End Sub

    ' Horizontal / Vertical: orientacion de la tarjeta, como la lee cargar_posiciones.
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        My.Settings.d_tar_vertical = "0"
        My.Settings.Save()
        PictureBox1.Size = New Size(332, 212)
        fondo.Size = New Size(332, 212)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        My.Settings.d_tar_vertical = "1"
        My.Settings.Save()
        PictureBox1.Size = New Size(212, 332)
        fondo.Size = New Size(212, 332)
    End Sub

End Class
