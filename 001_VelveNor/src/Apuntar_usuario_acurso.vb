''' <summary>
''' Signs a member up to a course: it collects a start and end date, records the enrolment through
''' form1, adds a course line to tpv and can push the member's stored expiry date later. The two
''' date text boxes are filled from the DateChanged events of MC1 and pagad, which are shown on
''' click and hidden when they lose focus. Choosing a start also fills the end by adding the number
''' in dias. The field fecha_baja holds the expiry that the end date is compared against, so it
''' should hold the member's current expiry before Button1 runs. Both expiry routines write only
''' when the new date is later than fecha_baja.
''' </summary>
Public Class Apuntar_usuario_acurso
    ''' <summary>
    ''' Expiry the chosen end date is compared against. Until it is set, it holds Date's default
    ''' minimum value, so any end date counts as later.
    ''' </summary>
    Public fecha_baja As Date

    Private Sub CURSO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CURSO.SelectedIndexChanged
        form1.llenar_precio_tipo_curso_usuario()
    End Sub
    Private Sub fechalistados2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.Click
        pagad.Visible = True

    End Sub

    Private Sub fechalistados2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.TextChanged
    End Sub

    Private Sub fechalistados1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistados2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados2.KeyPress
        ' Replacing each typed character with Chr(0) discards keyboard input, so the dates come
        ' from the DateChanged handlers in yyyy-MM-dd form.
        e.KeyChar = Chr(0)
    End Sub
    Private Sub fechalistados1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados1.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub MC1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' The start is written first and then read back as a Date, so the end is computed from the
        ' same day shown in the box.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
        Dim dataaux As Date
        dataaux = fechalistados1.Text
        Dim fecha_mas_d As Date
        ' dias.Text is converted to a number of days: with dias at 30, the end lands 30 days after
        ' the chosen start.
        fecha_mas_d = dataaux.AddDays(dias.Text)
        fechalistados2.Text = Format(fecha_mas_d, "yyyy-MM-dd")
    End Sub
    Private Sub pagad_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles pagad.DateChanged
        ' A pick here replaces the computed end date, so the end can be set by hand after choosing
        ' a start.
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub
    Private Sub pagad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pagad.LostFocus
        pagad.Visible = False
    End Sub
    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        form1.showgrid_tipo_cursos()
        form1.ultid_tipos_de_cursos()
        ' The setting is compared as text. Only "1" shows both panels of tipos_de_cursos and fills
        ' the calendar list; any other value hides them and calls llenarnumhorarios_tipos_De_curso
        ' instead.
        If My.Settings.Usar_calendario = "1" Then
            tipos_de_cursos.Panel1.Visible = True
            tipos_de_cursos.Panel2.Visible = True
            form1.llenar_listado_calendarios_kiosko_list()
        Else
            tipos_de_cursos.Panel1.Visible = False
            tipos_de_cursos.Panel2.Visible = False
            form1.llenarnumhorarios_tipos_De_curso()
        End If
        ' Shown modally, so this handler waits until tipos_de_cursos closes.
        tipos_de_cursos.ShowDialog()
    End Sub
    Sub revisar_fecha_baja()
        Try
            Dim fechapuesta As Date
            fechapuesta = fechalistados2.Text
            ' Only extends the expiry: with fecha_baja two weeks before the end date the row is
            ' updated, and with it on or after the end date nothing is written.
            If fecha_baja < fechapuesta Then
                Dim cmd As MySql.Data.MySqlClient.MySqlCommand
                If form1.dbCon IsNot Nothing Then
                    ' The shared connection is closed before reopening, so Open does not fail on a
                    ' connection left open elsewhere.
                    form1.dbCon.Close()
                End If
                form1.dbCon.Open()
                cmd = New MySql.Data.MySqlClient.MySqlCommand
                cmd.Connection = form1.dbCon
                cmd.CommandText = "update usuarios set fecha_limite = @fecha_limite Where ID = @id"
                ' The box text is stored as it stands, which is yyyy-MM-dd when it came from a
                ' date picker.
                cmd.Parameters.AddWithValue("@fecha_limite", fechalistados2.Text)
                cmd.Parameters.AddWithValue("@id", cod.Text)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
                form1.dbCon.Close()

                ' Mirrors the new expiry into listusu.fecha_hasta.
                listusu.fecha_hasta.Text = fechalistados2.Text

            Else

            End If
        Catch ex As Exception
            ' Any failure, including end-date text that does not convert to a Date, is shown in a
            ' message and the expiry is left as it was.
            MsgBox(ex.Message)
        End Try
    End Sub



    ''' <summary>
    ''' This overwrites fecha_baja with the stored expiry. With several matching rows, the last row
    ''' read wins. With none, the previous value stays. A member with no expiry (NULL) gets
    ''' Date.MaxValue, so a course never sets one.
    ''' </summary>
    Sub revisar_fecha_baja_auto(ByVal fecha_hasta As String, ByVal id_usu As String)
        If form1.dbCon IsNot Nothing Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()
        Dim myReader As MySql.Data.MySqlClient.MySqlDataReader

        Try
        Catch ex As MySql.Data.MySqlClient.MySqlException
            MsgBox(ex.Message)
        End Try
        Dim fecha2_puesta As Date
        Dim selectcmd As MySql.Data.MySqlClient.MySqlCommand
        selectcmd = New MySql.Data.MySqlClient.MySqlCommand
        selectcmd.Connection = form1.dbCon

        selectcmd.CommandText = "SELECT * FROM `usuarios` WHERE `ID`=@id;"
        selectcmd.Parameters.AddWithValue("@id", id_usu)
        selectcmd.CommandType = CommandType.Text
        ' Errors in this lookup are outside any Try, so they reach the caller.
        myReader = selectcmd.ExecuteReader()
        Do While myReader.Read()
            fecha_baja = If(IsDBNull(myReader("fecha_limite")), Date.MaxValue, CDate(myReader("fecha_limite")))
        Loop
        form1.dbCon.Close()
        Try

            ' fecha_hasta must be text that converts to a Date; if it does not, the exception is
            ' shown in a message and nothing is written.
            fecha2_puesta = fecha_hasta
            If fecha_baja < fecha2_puesta Then

                If form1.dbCon IsNot Nothing Then
                    form1.dbCon.Close()
                End If
                form1.dbCon.Open()
                Dim cmd As MySql.Data.MySqlClient.MySqlCommand
                cmd = New MySql.Data.MySqlClient.MySqlCommand
                cmd.Connection = form1.dbCon
                cmd.CommandText = "update usuarios set fecha_limite = @fecha_limite Where ID = @id"
                ' Unlike revisar_fecha_baja, the value is written as a formatted date, and listusu
                ' is not touched.
                cmd.Parameters.AddWithValue("@fecha_limite", Format(fecha2_puesta, "yyyy-MM-dd"))
                cmd.Parameters.AddWithValue("@id", id_usu)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
                form1.dbCon.Close()


            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If fechalistados1.Text = "" Or fechalistados2.Text = "" Then
            MsgBox("Seleccione Fechas")
        Else
            form1.nuevocurso_usuario()

            ' Adds one line keyed Curso_ plus the course id, with the description cut to its first
            ' 60 characters and pc1.Text.
            tpv.añadir_linea("Curso_" & id_Curso.Text, Mid(desc_curso.Text, 1, 60), "1", pc1.Text, "1", "1", "0", "0")



            If My.Settings.auto_actualizar_fecha_baja = "1" Then
                ' Runs before the fields are cleared below, because it reads fechalistados2.
                revisar_fecha_baja()
            End If


            ' Access entries are saved only while GroupBox1 is visible; the second door is added
            ' unless N_puerta_2 is "0".
            If GroupBox1.Visible = True Then
                form1.guardar_uarios_Acceso_Automatico(cod.Text, N_puerta.Text, cod_Cal_hor.Text)
                If N_puerta_2.Text <> "0" Then

                    form1.guardar_uarios_Acceso_Automatico(cod.Text, N_puerta_2.Text, cod_Cal_hor.Text)
                End If

            End If

            form1.insertar_notificacion("Apuntado usuario " & nombre.Text & " a curso " & desc_curso.Text, "0")

            tpv.codcli.Text = cod.Text
            tpv.ncli.Text = nombre.Text
            tpv.Ncliente.Text = nombre.Text

            nombre.Text = ""
            apellidos.Text = ""
            fechalistados1.Text = ""
            fechalistados2.Text = ""
            RENOVAR.Checked = False
            PAGADO.Checked = False
            ' If the index actually changes, this raises SelectedIndexChanged, so the price lookup
            ' runs again for the first course.
            CURSO.SelectedIndex = 0
            Me.Hide()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        nombre.Text = ""
        apellidos.Text = ""
        fechalistados1.Text = ""
        fechalistados2.Text = ""
        ' Setting fecha_baja to now means a later Button1 compares the end date against the
        ' current time rather than this member's expiry, unless fecha_baja is set again.
        fecha_baja = Now
        Me.Hide()
    End Sub

    Private Sub Apuntar_usuario_acurso_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub


End Class
