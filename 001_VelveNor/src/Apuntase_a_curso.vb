Imports MySql.Data.MySqlClient

''' <summary>
''' From the till: find a customer, enrol them in a course or sell them a pass, and charge it on
''' the open ticket. Same steps as Apuntar_usuario_acurso (which starts from a given member),
''' with the customer search in front. The opener fills CURSO (form1.llenartipos_cursos_auntarse).
''' </summary>
Public Class Apuntase_a_curso

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If RadioButton2.Checked Then
            form1.showgridbusid_Curso(que.Text)
        ElseIf RadioButton3.Checked Then
            form1.showgridbus_Tarj_Curso(que.Text)
        ElseIf RadioButton4.Checked Then
            form1.showgridbus_cli_f_iden_dni_apun(que.Text)
        Else
            form1.showgridbus_cli_Cursos(que.Text)
        End If
    End Sub

    Private Sub DataGrid1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' Columns id, nombre, apellidos, telefono.
        With DataGrid1.Rows(e.RowIndex)
            cod.Text = .Cells(0).Value.ToString
            nombre.Text = .Cells(1).Value.ToString
            apellidos.Text = .Cells(2).Value.ToString
            telefono.Text = .Cells(3).Value.ToString
        End With
    End Sub

    Private Sub CURSO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CURSO.SelectedIndexChanged
        form1.llenar_precio_tipo_curso()
    End Sub

    Private Sub fechalistados1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistados2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.Click
        pagad.Visible = True
    End Sub

    Private Sub MC1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' The end date is the start plus dias.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
        fechalistados2.Text = Format(e.Start.AddDays(Val(dias.Text)), "yyyy-MM-dd")
        MC1.Visible = False
    End Sub

    Private Sub pagad_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles pagad.DateChanged
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
        pagad.Visible = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        form1.showgrid_tipo_cursos()
        form1.ultid_tipos_de_cursos()
        If My.Settings.Usar_calendario = "1" Then
            tipos_de_cursos.Panel1.Visible = True
            tipos_de_cursos.Panel2.Visible = True
            form1.llenar_listado_calendarios_kiosko_list()
        Else
            tipos_de_cursos.Panel1.Visible = False
            tipos_de_cursos.Panel2.Visible = False
            form1.llenarnumhorarios_tipos_De_curso()
        End If
        tipos_de_cursos.ShowDialog()
        form1.llenartipos_cursos_auntarse()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cod.Text = "" Then MsgBox("Seleccione Cliente") : Exit Sub
        If CURSO.SelectedIndex <= 0 Then MsgBox("Seleccione un Tipo Curso") : Exit Sub
        If fechalistados1.Text = "" Or fechalistados2.Text = "" Then MsgBox("Seleccione Fechas") : Exit Sub

        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO cursos (id_usuario,id_Curso,tipo_Curso,Fecha_desde,FECHA_HASTA,precio_curso,pagado,renovar,domiciliacion) values(@id_usuario,@id_curso,@tipo_curso,@fecha_desde,@fecha_hasta,@precio,@pagado,@renovar,0)", form1.dbCon)
        cmd.Parameters.AddWithValue("@id_usuario", cod.Text)
        cmd.Parameters.AddWithValue("@id_curso", id_Curso.Text)
        cmd.Parameters.AddWithValue("@tipo_curso", desc_curso.Text)
        cmd.Parameters.AddWithValue("@fecha_desde", fechalistados1.Text)
        cmd.Parameters.AddWithValue("@fecha_hasta", fechalistados2.Text)
        cmd.Parameters.AddWithValue("@precio", CDbl(pc1.Text))
        cmd.Parameters.AddWithValue("@pagado", IIf(PAGADO.Checked, "1", "0"))
        cmd.Parameters.AddWithValue("@renovar", IIf(RENOVAR.Checked, "1", "0"))
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()

        ' Charged on the open ticket, as Apuntar_usuario_acurso does.
        tpv.añadir_linea("Curso_" & id_Curso.Text, Mid(desc_curso.Text, 1, 60), "1", pc1.Text, "1", "1", "0", "0")

        If My.Settings.auto_actualizar_fecha_baja = "1" Then
            Apuntar_usuario_acurso.revisar_fecha_baja_auto(fechalistados2.Text, cod.Text)
        End If
        ' GroupBox1 shows when the course type grants door access.
        If GroupBox1.Visible = True Then
            form1.guardar_uarios_Acceso_Automatico(cod.Text, N_puerta.Text, cod_Cal_hor.Text)
            If N_puerta_2.Text <> "0" Then form1.guardar_uarios_Acceso_Automatico(cod.Text, N_puerta_2.Text, cod_Cal_hor.Text)
        End If
        form1.insertar_notificacion("Apuntado usuario " & nombre.Text & " a curso " & desc_curso.Text, "0")

        tpv.codcli.Text = cod.Text
        tpv.ncli.Text = nombre.Text
        tpv.Ncliente.Text = nombre.Text

        cod.Text = ""
        nombre.Text = ""
        apellidos.Text = ""
        telefono.Text = ""
        fechalistados1.Text = ""
        fechalistados2.Text = ""
        RENOVAR.Checked = False
        PAGADO.Checked = False
        CURSO.SelectedIndex = 0
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
