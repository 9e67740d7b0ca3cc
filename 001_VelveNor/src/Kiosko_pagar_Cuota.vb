''' <summary>
''' Kiosk: the identified member (kiosko_datos_de_usuario) picks a course or pass and pays it on
''' the payment page (Kiosko_Navegador).
''' </summary>
Public Class Kiosko_pagar_Cuota

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        ' Items are "id - descripcion".
        form1.llenar_precio_tipo_curso_kiosko(Split(ListBox1.SelectedItem.ToString, " ")(0))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Next page of five from the id after the last one shown; after the last page, the first.
        form1.llenartipos_cursos_auntarse_kiosko(CStr(Int(Label2.Text) + 1))
        If ListBox1.Items.Count = 0 Then
            Label2.Text = "0"
            form1.llenartipos_cursos_auntarse_kiosko(Label2.Text)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If GroupBox1.Visible = False Or id_curso.Text = "-" Then Exit Sub
        form1.insertar_curso_para_pagar_por_web()
        Kiosko_Navegador.WebBrowser1.Navigate("http://www.renlerio.com/index.php?option=com_content&view=article&id=85&Itemid=119&IDUsuario=" + kiosko_datos_de_usuario.ID.Text + "&IDOperacion=" + Kiosko_Navegador.NOP.Text + "&importeOperacion=" + CStr(CDbl(PC1.Text) * 100) + "&tipo=curso")
        Kiosko_Navegador.Timer2.Enabled = True
        Kiosko_Navegador.Show()
        GroupBox1.Visible = False
        Me.Hide()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        GroupBox1.Visible = False
        Label2.Text = "0"
        kiosko_datos_de_usuario.Show()
        Me.Hide()
    End Sub
End Class
