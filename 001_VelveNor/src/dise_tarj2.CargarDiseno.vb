' Restores a saved card layout onto this form and fills its font pickers. cargar_posiciones loads
' a background image from a fixed folder. It then copies each field's saved position, visibility
' and font from My.Settings onto that field's control. At the same time it writes the same values
' into the toolbar text boxes, menu checks and combo boxes that edit them, so the editors start
' out matching the card. cargar_fuentes gives the font-family combo boxes their list of installed
' families. The two methods share those combo boxes but neither calls the other.
Partial Public Class dise_tarj2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each non-empty coordinate pair is converted with Int, which rounds down. "45.7" places a
    ''' control at 45 and "-2.5" at -3. A non-numeric coordinate throws out of this method, because
    ''' the position blocks, unlike the visibility and font blocks, sit outside any Try.
    ''' </summary>
    Public Sub cargar_posiciones()
        ' If the jpg is absent or unreadable, Load throws, so the gif and then the bmp are tried.
        ' If all three fail, the images and both labels keep whatever they already held, and no
        ' error reaches the caller.
        Try
            'Cargar archivo fondo
            PictureBox1.Load("c:\infoBSPR2\fondo.jpg")
            imagenred.Load("c:\infoBSPR2\fondo.jpg")
            ' The path reaches nom2 and Label11 only after both picture loads in the same branch
            ' have succeeded, so these texts name the file that was actually loaded.
            nom2.Text = "c:\infoBSPR2\fondo.jpg"
            Label11.Text = "c:\infoBSPR2\fondo.jpg"
        Catch ex As Exception
            Try
                PictureBox1.Load("c:\infoBSPR2\fondo.gif")
                imagenred.Load("c:\infoBSPR2\fondo.gif")
                Label11.Text = "c:\infoBSPR2\fondo.gif"
                nom2.Text = "c:\infoBSPR2\fondo.gif"
            Catch
                Try
                    PictureBox1.Load("c:\infoBSPR2\fondo.bmp")
                    imagenred.Load("c:\infoBSPR2\fondo.bmp")
                    Label11.Text = "c:\infoBSPR2\fondo.bmp"
                    nom2.Text = "c:\infoBSPR2\fondo.bmp"
                Catch
                End Try
            End Try
        End Try
        ' These two lines run whether or not any background was found, because they follow the
        ' whole fallback chain.
        id_d_t.Text = My.Settings.id_d_t
        n_d_t.Text = My.Settings.n_d_T


        'Carga la posicion y tamaño de fuente de los campos en los nuevos contoroles de la pestaña posiciones 
        If My.Settings.nom_x <> "" And My.Settings.nom_y <> "" Then
            ' Both coordinates must be non-empty. If only one is set, the control stays where it
            ' already is and its toolbar boxes keep their text. The boxes receive the raw setting
            ' string rather than the truncated number, so "45.7" shows as 45.7 while the control
            ' sits at 45.
            Nombre.Location = New Point(Int(My.Settings.nom_x), Int(My.Settings.nom_y))
            ToolStripTextBox1.Text = My.Settings.nom_x
            ToolStripTextBox2.Text = My.Settings.nom_y
        Else
        End If

        ' Each field owns a fixed pair of toolbar boxes. Pairs 1-2 through 19-20 follow the order
        ' of the other blocks, and the photo takes 21-22 even though it is loaded second.
        If My.Settings.foto_x <> "" And My.Settings.foto_y <> "" Then
            foto.Location = New Point(Int(My.Settings.foto_x), Int(My.Settings.foto_y))
            ToolStripTextBox21.Text = My.Settings.foto_x
            ToolStripTextBox22.Text = My.Settings.foto_y
        Else
        End If

        If My.Settings.apell_x <> "" And My.Settings.apell_y <> "" Then
            Apellidos.Location = New Point(Int(My.Settings.apell_x), Int(My.Settings.apell_y))
            ToolStripTextBox3.Text = My.Settings.apell_x
            ToolStripTextBox4.Text = My.Settings.apell_y
        Else
        End If

        If My.Settings.id_cli_x <> "" And My.Settings.id_cli_y <> "" Then
            id_cliente.Location = New Point(Int(My.Settings.id_cli_x), Int(My.Settings.id_cli_y))
            ToolStripTextBox5.Text = My.Settings.id_cli_x
            ToolStripTextBox6.Text = My.Settings.id_cli_y
        Else
        End If

        If My.Settings.n_soc_x <> "" And My.Settings.n_soc_y <> "" Then
            n_socio.Location = New Point(Int(My.Settings.n_soc_x), Int(My.Settings.n_soc_y))
            ToolStripTextBox7.Text = My.Settings.n_soc_x
            ToolStripTextBox8.Text = My.Settings.n_soc_y
        Else
        End If

        If My.Settings.f_alta_x <> "" And My.Settings.f_alta_y <> "" Then
            f_alta.Location = New Point(Int(My.Settings.f_alta_x), Int(My.Settings.f_alta_y))
            ToolStripTextBox9.Text = My.Settings.f_alta_x
            ToolStripTextBox10.Text = My.Settings.f_alta_y
        Else
        End If

        If My.Settings.email_x <> "" And My.Settings.email_y <> "" Then
            email.Location = New Point(Int(My.Settings.email_x), Int(My.Settings.email_y))
            ToolStripTextBox11.Text = My.Settings.email_x
            ToolStripTextBox12.Text = My.Settings.email_y
        Else
        End If

        If My.Settings.tele_x <> "" And My.Settings.tele_y <> "" Then
            telefono.Location = New Point(Int(My.Settings.tele_x), Int(My.Settings.tele_y))
            ToolStripTextBox13.Text = My.Settings.tele_x
            ToolStripTextBox14.Text = My.Settings.tele_y
        Else
        End If

        If My.Settings.t_cli_x <> "" And My.Settings.t_cli_y <> "" Then
            t_cliente.Location = New Point(Int(My.Settings.t_cli_x), Int(My.Settings.t_cli_y))
            ToolStripTextBox15.Text = My.Settings.t_cli_x
            ToolStripTextBox16.Text = My.Settings.t_cli_y
        Else
        End If

        If My.Settings.empre_x <> "" And My.Settings.empre_y <> "" Then
            empresa.Location = New Point(Int(My.Settings.empre_x), Int(My.Settings.empre_y))
            ToolStripTextBox17.Text = My.Settings.empre_x
            ToolStripTextBox18.Text = My.Settings.empre_y
        Else
        End If

        If My.Settings.esta_x <> "" And My.Settings.esta_y <> "" Then
            establecimiento.Location = New Point(Int(My.Settings.esta_x), Int(My.Settings.esta_y))
            ToolStripTextBox19.Text = My.Settings.esta_x
            ToolStripTextBox20.Text = My.Settings.esta_y
        Else
        End If
        'Codigo de Barras del Nº de Socio
        If My.Settings.c_b_ns_x <> "" And My.Settings.c_b_ns_y <> "" Then
            ' The barcode position has no toolbar boxes to mirror, unlike every other positioned
            ' field here.
            Codigo_barras_n_socio.Location = New Point(Int(My.Settings.c_b_ns_x), Int(My.Settings.c_b_ns_y))
        Else
        End If
        Try
            ' The control is assigned before its menu check. If reading the setting throws,
            ' neither is changed, and the next visibility block still runs.
            Codigo_barras_n_socio.Visible = My.Settings.visi_c_b_ns 'Codigo de Barras del Nº de Socio
            CodigoDeBarrasDelNºDeSocioToolStripMenuItem.Checked = My.Settings.visi_c_b_ns
        Catch
        End Try

        'Visibilidad del Control de foto
        Try

            foto.Visible = My.Settings.visi_foto
            FotoToolStripMenuItem.Checked = My.Settings.visi_foto
        Catch ex As Exception
        End Try
        'Visibilidad del Control de nombre
        Try
            Nombre.Visible = My.Settings.visi_nom
            ' Menu items are not numbered in field order: the name uses item 2, the surnames item
            ' 1, the phone item 15 and the company item 23.
            ToolStripMenuItem2.Checked = My.Settings.visi_nom
        Catch ex As Exception
        End Try
        'Visibilidad del Control de apellidos
        Try
            Apellidos.Visible = My.Settings.visi_apell
            ToolStripMenuItem1.Checked = My.Settings.visi_apell
        Catch ex As Exception
        End Try
        'Visibilidad del Control de id cliente
        Try
            id_cliente.Visible = My.Settings.visi_id_cli
            ToolStripMenuItem3.Checked = My.Settings.visi_id_cli
        Catch ex As Exception
        End Try

        'Visibilidad del Control DE Nº SOCIO
        Try
            n_socio.Visible = My.Settings.visi_n_soc
            ToolStripMenuItem4.Checked = My.Settings.visi_n_soc
        Catch ex As Exception
        End Try
        'Visibilidad del Control DE FECHA DE ALTA
        Try
            f_alta.Visible = My.Settings.visi_f_alta
            ToolStripMenuItem5.Checked = My.Settings.visi_f_alta
        Catch ex As Exception
        End Try
        'Visibilidad del Control de email
        Try
            email.Visible = My.Settings.visi_email
            ToolStripMenuItem6.Checked = My.Settings.visi_email
        Catch ex As Exception
        End Try
        'Visibilidad del Control de telefono
        Try
            telefono.Visible = My.Settings.visi_tele
            ToolStripMenuItem15.Checked = My.Settings.visi_tele
        Catch ex As Exception
        End Try
        'Visibilidad del Control de t_cliente
        Try
            t_cliente.Visible = My.Settings.visi_t_cli
            ToolStripMenuItem8.Checked = My.Settings.visi_t_cli
        Catch ex As Exception
        End Try
        'Visibilidad del Control de empresa
        Try
            empresa.Visible = My.Settings.visi_empre
            ToolStripMenuItem23.Checked = My.Settings.visi_empre
        Catch ex As Exception
        End Try
        'Visibilidad del Control de establecimiento
        Try
            establecimiento.Visible = My.Settings.visi_esta
            ToolStripMenuItem10.Checked = My.Settings.visi_esta
        Catch ex As Exception
        End Try

        'Cargar Tipo de Fuente del nombre
        Try
            ' The font is built from a family name and a point size. A size of zero or below makes
            ' the constructor throw. The Catch then leaves the control's font and both combo texts
            ' unchanged, and the remaining font blocks still run.
            Nombre.Font = New Font(My.Settings.t_fuen_nom, My.Settings.tama_fuen_nom)
            ToolStripComboBox2.Text = My.Settings.t_fuen_nom 'tipo de fuente
            ToolStripComboBox1.Text = My.Settings.tama_fuen_nom 'tamaño de fuente
        Catch ex As Exception
        End Try
        'Cargar Tipo de Fuente de los apell
        Try
            Apellidos.Font = New Font(My.Settings.t_fuen_apell, My.Settings.tama_fuen_apell)
            ToolStripComboBox3.Text = My.Settings.t_fuen_apell
            ToolStripComboBox4.Text = My.Settings.tama_fuen_apell
        Catch ex As Exception
        End Try
        'Cargar Tipo de Fuente del id_cliente
        Try
            id_cliente.Font = New Font(My.Settings.t_fuen_id_cli, My.Settings.tama_fuen_id_cli)
            ToolStripComboBox5.Text = My.Settings.t_fuen_id_cli
            ToolStripComboBox6.Text = My.Settings.tama_fuen_id_cli
        Catch ex As Exception
        End Try
        'Cargar Tipo de Fuente DE F_alta
        Try
            ' The combo numbering jumps from 5-6 to 9-10 because no font is restored for n_socio
            ' here. Combos 7 and 8 keep their current text.
            f_alta.Font = New Font(My.Settings.t_fuen_f_alta, My.Settings.tama_fuen_f_alta)
            ToolStripComboBox9.Text = My.Settings.t_fuen_f_alta
            ToolStripComboBox10.Text = My.Settings.tama_fuen_f_alta
        Catch ex As Exception
        End Try
        'Cargar Tipo de Fuente del email
        Try
            email.Font = New Font(My.Settings.t_fuen_email, My.Settings.tama_fuen_email)
            ToolStripComboBox11.Text = My.Settings.t_fuen_emal
            ToolStripComboBox12.Text = My.Settings.tama_fuen_email
        Catch ex As Exception
        End Try
        'Cargar Tipo de Fuente del telefono
        Try
            telefono.Font = New Font(My.Settings.t_fuen_tele, My.Settings.tama_fuen_tele)
            ToolStripComboBox13.Text = My.Settings.t_fuen_tele
            ToolStripComboBox14.Text = My.Settings.tama_fuen_tele
        Catch ex As Exception
        End Try
        'Cargar Tipo de Fuente de t_cliente
        Try
            t_cliente.Font = New Font(My.Settings.t_fuen_t_cli, My.Settings.tama_fuen_t_cli)
            ToolStripComboBox15.Text = My.Settings.t_fuen_t_cli
            ToolStripComboBox16.Text = My.Settings.tama_fuen_t_cli
        Catch ex As Exception
        End Try
        'Cargar Tipo de Fuente de empresa
        Try
            empresa.Font = New Font(My.Settings.t_fuen_empre, My.Settings.tama_fuen_empre)
            ToolStripComboBox17.Text = My.Settings.t_fuen_empre
            ToolStripComboBox18.Text = My.Settings.tama_fuen_empre
        Catch ex As Exception
        End Try
        'Cargar Tipo de Fuente de establecimiento
        Try
            establecimiento.Font = New Font(My.Settings.t_fuen_esta, My.Settings.tama_fuen_esta)
            ToolStripComboBox19.Text = My.Settings.t_fuen_esta
            ToolStripComboBox20.Text = My.Settings.tama_fuen_esta
        Catch ex As Exception
        End Try
        'cargar la impresora
        Try
            ' An empty setting leaves impre with its current text instead of clearing it.
            If My.Settings.impresora <> "" Then
                impre.Text = My.Settings.impresora
            End If
        Catch ex As Exception
        End Try
        'Orientacion Vertical 212x332
        If My.Settings.d_tar_vertical = "1" Then
            ' Only the exact string "1" applies the 212x332 size to PictureBox1 and fondo. Any
            ' other value leaves both at their current sizes, because there is no branch that
            ' resizes them otherwise.
            PictureBox1.Size = New Size(212, 332)
            fondo.Size = New Size(212, 332)
        End If

    End Sub
    ''' <summary>
    ''' Fills the font-family boxes of the toolbar editors with the installed fonts, once.
    ''' </summary>
    Public Sub cargar_fuentes()
        Dim fuentes As New System.Drawing.Text.InstalledFontCollection
        ' These are the ten family boxes that cargar_posiciones fills with t_fuen_ settings. Box 2
        ' is the name family box and box 3 the surname one, while size boxes such as 1 and 4 are
        ' excluded. Box 7 is also filled here, though cargar_posiciones sets no text on it.
        For Each combo As ToolStripComboBox In New ToolStripComboBox() {ToolStripComboBox2, ToolStripComboBox3, ToolStripComboBox5, ToolStripComboBox7, ToolStripComboBox9, ToolStripComboBox11, ToolStripComboBox13, ToolStripComboBox15, ToolStripComboBox17, ToolStripComboBox19}
            ' The Count check is what makes repeated calls harmless. Any box that already holds an
            ' item, including one added elsewhere, is skipped whole, so fonts installed after the
            ' first fill never appear in it.
            If combo.Items.Count = 0 Then
                For Each familia As FontFamily In fuentes.Families
                    ' Only the family name string is stored. This matches the plain names that
                    ' cargar_posiciones writes into these boxes' Text from the t_fuen_ settings.
                    combo.Items.Add(familia.Name)
                Next
            End If
        Next
    End Sub
End Class
