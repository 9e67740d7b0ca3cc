Partial Class form1
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form1))
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(3, 103)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 25)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "3º"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 25)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "2º"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 25)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "1º"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(11, 143)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(231, 63)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "Recuerde que al  1º vendedor le debe introducir los datos: Usuario, Password y Nº" & _
            " de Tarjeta y que debe tener la Opcion de 'Gestion' Activa." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Al Iniciar TPV, le p" & _
            "ediran ese Nº de Tarjeta."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(95, 258)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(150, 38)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Crea una TPV en el menu de 'Locales/TPV´s' -> 'TPV´s'"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(95, 211)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(147, 38)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Crea un Local en el menu de 'Locales/TPV´s' -> 'Locales'"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(90, 94)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(152, 46)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Crea un Vendedor en el menu de 'Vendedores' -> 'Nuevo Vendedor'"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(90, 47)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(155, 38)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Crea un Articulo en el menu de 'Articulos/...' -> 'Nuevo Articulo'"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(90, 5)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(158, 38)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Crea una Familia en el menu de 'Familias' -> 'Nueva Familia'"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button22)
        Me.Panel1.Controls.Add(Me.P_Act)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.ultima_version_Autorizada)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.asis_cuidado)
        Me.Panel1.Controls.Add(Me.asis_no)
        Me.Panel1.Controls.Add(Me.comen_asis)
        Me.Panel1.Controls.Add(Me.asis_si)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.asis_nose)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.f_hasta_Asis)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.est_Asis)
        Me.Panel1.Location = New System.Drawing.Point(219, 81)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(212, 200)
        Me.Panel1.TabIndex = 376
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.Gainsboro
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.Black
        Me.Button22.Location = New System.Drawing.Point(160, 23)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(43, 38)
        Me.Button22.TabIndex = 318
        Me.Button22.Text = "Mas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "info"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'P_Act
        '
        Me.P_Act.BackColor = System.Drawing.Color.LightGreen
        Me.P_Act.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_Act.Controls.Add(Me.Label47)
        Me.P_Act.Controls.Add(Me.Label48)
        Me.P_Act.Controls.Add(Me.PictureBox13)
        Me.P_Act.Location = New System.Drawing.Point(6, 159)
        Me.P_Act.Name = "P_Act"
        Me.P_Act.Size = New System.Drawing.Size(198, 35)
        Me.P_Act.TabIndex = 317
        Me.P_Act.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(39, 17)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(147, 11)
        Me.Label47.TabIndex = 314
        Me.Label47.Text = "Clic aqui para mas información"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(48, 2)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(128, 12)
        Me.Label48.TabIndex = 303
        Me.Label48.Text = "Actualización disponible"
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(25, 28)
        Me.PictureBox13.TabIndex = 0
        Me.PictureBox13.TabStop = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Gainsboro
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.Black
        Me.Button11.Location = New System.Drawing.Point(48, 23)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(108, 38)
        Me.Button11.TabIndex = 316
        Me.Button11.Text = "Renovar Online"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'ultima_version_Autorizada
        '
        Me.ultima_version_Autorizada.AutoSize = True
        Me.ultima_version_Autorizada.BackColor = System.Drawing.Color.Transparent
        Me.ultima_version_Autorizada.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultima_version_Autorizada.ForeColor = System.Drawing.Color.White
        Me.ultima_version_Autorizada.Location = New System.Drawing.Point(104, 100)
        Me.ultima_version_Autorizada.Name = "ultima_version_Autorizada"
        Me.ultima_version_Autorizada.Size = New System.Drawing.Size(72, 11)
        Me.ultima_version_Autorizada.TabIndex = 315
        Me.ultima_version_Autorizada.Text = "Sin determinar"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(4, 99)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(99, 12)
        Me.Label42.TabIndex = 314
        Me.Label42.Text = "Version Permitida:"
        '
        'asis_cuidado
        '
        Me.asis_cuidado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.asis_cuidado.Image = CType(resources.GetObject("asis_cuidado.Image"), System.Drawing.Image)
        Me.asis_cuidado.Location = New System.Drawing.Point(5, 23)
        Me.asis_cuidado.Name = "asis_cuidado"
        Me.asis_cuidado.Size = New System.Drawing.Size(39, 38)
        Me.asis_cuidado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.asis_cuidado.TabIndex = 304
        Me.asis_cuidado.TabStop = False
        Me.asis_cuidado.Visible = False
        '
        'asis_no
        '
        Me.asis_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.asis_no.Image = CType(resources.GetObject("asis_no.Image"), System.Drawing.Image)
        Me.asis_no.Location = New System.Drawing.Point(4, 23)
        Me.asis_no.Name = "asis_no"
        Me.asis_no.Size = New System.Drawing.Size(39, 38)
        Me.asis_no.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.asis_no.TabIndex = 303
        Me.asis_no.TabStop = False
        Me.asis_no.Visible = False
        '
        'comen_asis
        '
        Me.comen_asis.BackColor = System.Drawing.Color.Transparent
        Me.comen_asis.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comen_asis.ForeColor = System.Drawing.Color.White
        Me.comen_asis.Location = New System.Drawing.Point(38, 119)
        Me.comen_asis.Name = "comen_asis"
        Me.comen_asis.Size = New System.Drawing.Size(169, 34)
        Me.comen_asis.TabIndex = 303
        Me.comen_asis.Text = "Sin Comentarios."
        '
        'asis_si
        '
        Me.asis_si.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.asis_si.Image = CType(resources.GetObject("asis_si.Image"), System.Drawing.Image)
        Me.asis_si.Location = New System.Drawing.Point(3, 23)
        Me.asis_si.Name = "asis_si"
        Me.asis_si.Size = New System.Drawing.Size(39, 38)
        Me.asis_si.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.asis_si.TabIndex = 302
        Me.asis_si.TabStop = False
        Me.asis_si.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(4, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 12)
        Me.Label14.TabIndex = 302
        Me.Label14.Text = "Nota:"
        '
        'asis_nose
        '
        Me.asis_nose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.asis_nose.Image = CType(resources.GetObject("asis_nose.Image"), System.Drawing.Image)
        Me.asis_nose.Location = New System.Drawing.Point(3, 23)
        Me.asis_nose.Name = "asis_nose"
        Me.asis_nose.Size = New System.Drawing.Size(39, 38)
        Me.asis_nose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.asis_nose.TabIndex = 296
        Me.asis_nose.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(2, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(182, 13)
        Me.Label12.TabIndex = 297
        Me.Label12.Text = "Asistencia Tecnica / Actualizaciones"
        '
        'f_hasta_Asis
        '
        Me.f_hasta_Asis.AutoSize = True
        Me.f_hasta_Asis.BackColor = System.Drawing.Color.Transparent
        Me.f_hasta_Asis.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hasta_Asis.ForeColor = System.Drawing.Color.White
        Me.f_hasta_Asis.Location = New System.Drawing.Point(104, 83)
        Me.f_hasta_Asis.Name = "f_hasta_Asis"
        Me.f_hasta_Asis.Size = New System.Drawing.Size(72, 11)
        Me.f_hasta_Asis.TabIndex = 301
        Me.f_hasta_Asis.Text = "Sin determinar"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(3, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 12)
        Me.Label15.TabIndex = 298
        Me.Label15.Text = "Estado:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(3, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 12)
        Me.Label16.TabIndex = 300
        Me.Label16.Text = "Valida Hasta:"
        '
        'est_Asis
        '
        Me.est_Asis.AutoSize = True
        Me.est_Asis.BackColor = System.Drawing.Color.Transparent
        Me.est_Asis.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.est_Asis.ForeColor = System.Drawing.Color.White
        Me.est_Asis.Location = New System.Drawing.Point(104, 66)
        Me.est_Asis.Name = "est_Asis"
        Me.est_Asis.Size = New System.Drawing.Size(72, 11)
        Me.est_Asis.TabIndex = 299
        Me.est_Asis.Text = "Sin determinar"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(212, 13)
        Me.Panel5.TabIndex = 371
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(2, -1)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(126, 12)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Monitorizacion de Empleados"
        '
        'Panel_revisando
        '
        Me.Panel_revisando.BackColor = System.Drawing.Color.Transparent
        Me.Panel_revisando.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_revisando.Controls.Add(Me.Panel5)
        Me.Panel_revisando.Location = New System.Drawing.Point(219, 286)
        Me.Panel_revisando.Name = "Panel_revisando"
        Me.Panel_revisando.Size = New System.Drawing.Size(212, 53)
        Me.Panel_revisando.TabIndex = 370
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Button6)
        Me.GroupBox4.Controls.Add(Me.Panel9)
        Me.GroupBox4.Controls.Add(Me.controlar_stock)
        Me.GroupBox4.Controls.Add(Me.rp6)
        Me.GroupBox4.Controls.Add(Me.ipp13)
        Me.GroupBox4.Controls.Add(Me.rp5)
        Me.GroupBox4.Controls.Add(Me.ipp5)
        Me.GroupBox4.Controls.Add(Me.rp1)
        Me.GroupBox4.Controls.Add(Me.ipp1)
        Me.GroupBox4.Controls.Add(Me.rp2)
        Me.GroupBox4.Controls.Add(Me.ipp2)
        Me.GroupBox4.Controls.Add(Me.rp4)
        Me.GroupBox4.Controls.Add(Me.ipp4)
        Me.GroupBox4.Controls.Add(Me.rp3)
        Me.GroupBox4.Controls.Add(Me.ipp3)
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(219, 471)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(209, 238)
        Me.GroupBox4.TabIndex = 382
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Ultimo Acceso"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(307, 383)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 357
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.tipo_e)
        Me.Panel9.Controls.Add(Me.fecha_E)
        Me.Panel9.Controls.Add(Me.t_e)
        Me.Panel9.Controls.Add(Me.datos_e)
        Me.Panel9.Controls.Add(Me.usu_e)
        Me.Panel9.Controls.Add(Me.foto_e)
        Me.Panel9.Location = New System.Drawing.Point(4, 15)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(201, 219)
        Me.Panel9.TabIndex = 356
        '
        'tipo_e
        '
        Me.tipo_e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipo_e.ForeColor = System.Drawing.Color.Black
        Me.tipo_e.Location = New System.Drawing.Point(145, 3)
        Me.tipo_e.Name = "tipo_e"
        Me.tipo_e.Size = New System.Drawing.Size(54, 13)
        Me.tipo_e.TabIndex = 294
        Me.tipo_e.Text = "Sin Datos"
        Me.tipo_e.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fecha_E
        '
        Me.fecha_E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha_E.ForeColor = System.Drawing.Color.Black
        Me.fecha_E.Location = New System.Drawing.Point(-1, 165)
        Me.fecha_E.Name = "fecha_E"
        Me.fecha_E.Size = New System.Drawing.Size(197, 13)
        Me.fecha_E.TabIndex = 293
        Me.fecha_E.Text = "Sin datos"
        Me.fecha_E.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        't_e
        '
        Me.t_e.AutoSize = True
        Me.t_e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_e.ForeColor = System.Drawing.Color.Black
        Me.t_e.Location = New System.Drawing.Point(3, 3)
        Me.t_e.Name = "t_e"
        Me.t_e.Size = New System.Drawing.Size(51, 13)
        Me.t_e.TabIndex = 292
        Me.t_e.Text = "Sin datos"
        Me.t_e.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'datos_e
        '
        Me.datos_e.BackColor = System.Drawing.Color.Transparent
        Me.datos_e.ForeColor = System.Drawing.Color.Black
        Me.datos_e.Location = New System.Drawing.Point(2, 186)
        Me.datos_e.Name = "datos_e"
        Me.datos_e.Size = New System.Drawing.Size(193, 27)
        Me.datos_e.TabIndex = 291
        Me.datos_e.Text = "Sin Datos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.datos_e.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'usu_e
        '
        Me.usu_e.BackColor = System.Drawing.Color.Transparent
        Me.usu_e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu_e.ForeColor = System.Drawing.Color.Black
        Me.usu_e.Location = New System.Drawing.Point(2, 121)
        Me.usu_e.Name = "usu_e"
        Me.usu_e.Size = New System.Drawing.Size(194, 37)
        Me.usu_e.TabIndex = 290
        Me.usu_e.Text = "Sin Datos"
        Me.usu_e.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'foto_e
        '
        Me.foto_e.BackColor = System.Drawing.Color.Transparent
        Me.foto_e.Location = New System.Drawing.Point(50, 21)
        Me.foto_e.Name = "foto_e"
        Me.foto_e.Size = New System.Drawing.Size(100, 100)
        Me.foto_e.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.foto_e.TabIndex = 289
        Me.foto_e.TabStop = False
        '
        'controlar_stock
        '
        Me.controlar_stock.Location = New System.Drawing.Point(271, 51)
        Me.controlar_stock.Name = "controlar_stock"
        Me.controlar_stock.Size = New System.Drawing.Size(100, 20)
        Me.controlar_stock.TabIndex = 355
        Me.controlar_stock.Visible = False
        '
        'rp6
        '
        Me.rp6.Location = New System.Drawing.Point(219, 210)
        Me.rp6.Name = "rp6"
        Me.rp6.Size = New System.Drawing.Size(100, 20)
        Me.rp6.TabIndex = 142
        Me.rp6.Visible = False
        '
        'ipp13
        '
        Me.ipp13.Location = New System.Drawing.Point(103, 210)
        Me.ipp13.Name = "ipp13"
        Me.ipp13.Size = New System.Drawing.Size(100, 20)
        Me.ipp13.TabIndex = 141
        Me.ipp13.Visible = False
        '
        'rp5
        '
        Me.rp5.Location = New System.Drawing.Point(219, 188)
        Me.rp5.Name = "rp5"
        Me.rp5.Size = New System.Drawing.Size(100, 20)
        Me.rp5.TabIndex = 134
        Me.rp5.Visible = False
        '
        'ipp5
        '
        Me.ipp5.Location = New System.Drawing.Point(103, 188)
        Me.ipp5.Name = "ipp5"
        Me.ipp5.Size = New System.Drawing.Size(100, 20)
        Me.ipp5.TabIndex = 133
        Me.ipp5.Visible = False
        '
        'rp1
        '
        Me.rp1.Location = New System.Drawing.Point(219, 104)
        Me.rp1.Name = "rp1"
        Me.rp1.Size = New System.Drawing.Size(100, 20)
        Me.rp1.TabIndex = 45
        Me.rp1.Visible = False
        '
        'ipp1
        '
        Me.ipp1.Location = New System.Drawing.Point(103, 104)
        Me.ipp1.Name = "ipp1"
        Me.ipp1.Size = New System.Drawing.Size(100, 20)
        Me.ipp1.TabIndex = 44
        Me.ipp1.Visible = False
        '
        'rp2
        '
        Me.rp2.Location = New System.Drawing.Point(219, 125)
        Me.rp2.Name = "rp2"
        Me.rp2.Size = New System.Drawing.Size(100, 20)
        Me.rp2.TabIndex = 43
        Me.rp2.Visible = False
        '
        'ipp2
        '
        Me.ipp2.Location = New System.Drawing.Point(103, 125)
        Me.ipp2.Name = "ipp2"
        Me.ipp2.Size = New System.Drawing.Size(100, 20)
        Me.ipp2.TabIndex = 42
        Me.ipp2.Visible = False
        '
        'rp4
        '
        Me.rp4.Location = New System.Drawing.Point(219, 167)
        Me.rp4.Name = "rp4"
        Me.rp4.Size = New System.Drawing.Size(100, 20)
        Me.rp4.TabIndex = 41
        Me.rp4.Visible = False
        '
        'ipp4
        '
        Me.ipp4.Location = New System.Drawing.Point(103, 167)
        Me.ipp4.Name = "ipp4"
        Me.ipp4.Size = New System.Drawing.Size(100, 20)
        Me.ipp4.TabIndex = 40
        Me.ipp4.Visible = False
        '
        'rp3
        '
        Me.rp3.Location = New System.Drawing.Point(219, 146)
        Me.rp3.Name = "rp3"
        Me.rp3.Size = New System.Drawing.Size(100, 20)
        Me.rp3.TabIndex = 39
        Me.rp3.Visible = False
        '
        'ipp3
        '
        Me.ipp3.Location = New System.Drawing.Point(103, 146)
        Me.ipp3.Name = "ipp3"
        Me.ipp3.Size = New System.Drawing.Size(100, 20)
        Me.ipp3.TabIndex = 38
        Me.ipp3.Visible = False
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'Timer11
        '
        Me.Timer11.Interval = 300000
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(1023, 45)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(62, 11)
        Me.Label49.TabIndex = 384
        Me.Label49.Text = "Edición 2016"
        '
        'rfact_15
        '
        Me.rfact_15.Location = New System.Drawing.Point(770, 544)
        Me.rfact_15.Name = "rfact_15"
        Me.rfact_15.Size = New System.Drawing.Size(24, 20)
        Me.rfact_15.TabIndex = 399
        Me.rfact_15.Visible = False
        '
        'rfact_14
        '
        Me.rfact_14.Location = New System.Drawing.Point(770, 525)
        Me.rfact_14.Name = "rfact_14"
        Me.rfact_14.Size = New System.Drawing.Size(24, 20)
        Me.rfact_14.TabIndex = 398
        Me.rfact_14.Visible = False
        '
        'rfact_13
        '
        Me.rfact_13.Location = New System.Drawing.Point(770, 503)
        Me.rfact_13.Name = "rfact_13"
        Me.rfact_13.Size = New System.Drawing.Size(24, 20)
        Me.rfact_13.TabIndex = 397
        Me.rfact_13.Visible = False
        '
        'rfact_12
        '
        Me.rfact_12.Location = New System.Drawing.Point(770, 486)
        Me.rfact_12.Name = "rfact_12"
        Me.rfact_12.Size = New System.Drawing.Size(24, 20)
        Me.rfact_12.TabIndex = 396
        Me.rfact_12.Visible = False
        '
        'rfact_11
        '
        Me.rfact_11.Location = New System.Drawing.Point(770, 464)
        Me.rfact_11.Name = "rfact_11"
        Me.rfact_11.Size = New System.Drawing.Size(24, 20)
        Me.rfact_11.TabIndex = 395
        Me.rfact_11.Visible = False
        '
        'rfact_10
        '
        Me.rfact_10.Location = New System.Drawing.Point(769, 439)
        Me.rfact_10.Name = "rfact_10"
        Me.rfact_10.Size = New System.Drawing.Size(24, 20)
        Me.rfact_10.TabIndex = 394
        Me.rfact_10.Visible = False
        '
        'rfact_9
        '
        Me.rfact_9.Location = New System.Drawing.Point(769, 420)
        Me.rfact_9.Name = "rfact_9"
        Me.rfact_9.Size = New System.Drawing.Size(24, 20)
        Me.rfact_9.TabIndex = 393
        Me.rfact_9.Visible = False
        '
        'rfact_8
        '
        Me.rfact_8.Location = New System.Drawing.Point(769, 398)
        Me.rfact_8.Name = "rfact_8"
        Me.rfact_8.Size = New System.Drawing.Size(24, 20)
        Me.rfact_8.TabIndex = 392
        Me.rfact_8.Visible = False
        '
        'rfact_7
        '
        Me.rfact_7.Location = New System.Drawing.Point(769, 377)
        Me.rfact_7.Name = "rfact_7"
        Me.rfact_7.Size = New System.Drawing.Size(24, 20)
        Me.rfact_7.TabIndex = 391
        Me.rfact_7.Visible = False
        '
        'rfact_6
        '
        Me.rfact_6.Location = New System.Drawing.Point(769, 355)
        Me.rfact_6.Name = "rfact_6"
        Me.rfact_6.Size = New System.Drawing.Size(24, 20)
        Me.rfact_6.TabIndex = 390
        Me.rfact_6.Visible = False
        '
        'rfact_5
        '
        Me.rfact_5.Location = New System.Drawing.Point(769, 335)
        Me.rfact_5.Name = "rfact_5"
        Me.rfact_5.Size = New System.Drawing.Size(24, 20)
        Me.rfact_5.TabIndex = 389
        Me.rfact_5.Visible = False
        '
        'rfact_4
        '
        Me.rfact_4.Location = New System.Drawing.Point(769, 316)
        Me.rfact_4.Name = "rfact_4"
        Me.rfact_4.Size = New System.Drawing.Size(24, 20)
        Me.rfact_4.TabIndex = 388
        Me.rfact_4.Visible = False
        '
        'rfact_3
        '
        Me.rfact_3.Location = New System.Drawing.Point(769, 294)
        Me.rfact_3.Name = "rfact_3"
        Me.rfact_3.Size = New System.Drawing.Size(24, 20)
        Me.rfact_3.TabIndex = 387
        Me.rfact_3.Visible = False
        '
        'rfact_2
        '
        Me.rfact_2.Location = New System.Drawing.Point(769, 273)
        Me.rfact_2.Name = "rfact_2"
        Me.rfact_2.Size = New System.Drawing.Size(24, 20)
        Me.rfact_2.TabIndex = 386
        Me.rfact_2.Visible = False
        '
        'rfact_1
        '
        Me.rfact_1.Location = New System.Drawing.Point(769, 251)
        Me.rfact_1.Name = "rfact_1"
        Me.rfact_1.Size = New System.Drawing.Size(24, 20)
        Me.rfact_1.TabIndex = 385
        Me.rfact_1.Visible = False
        '
        'z_rfid_15
        '
        Me.z_rfid_15.Location = New System.Drawing.Point(789, 548)
        Me.z_rfid_15.Name = "z_rfid_15"
        Me.z_rfid_15.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_15.TabIndex = 416
        Me.z_rfid_15.Visible = False
        '
        'z_rfid_14
        '
        Me.z_rfid_14.Location = New System.Drawing.Point(789, 529)
        Me.z_rfid_14.Name = "z_rfid_14"
        Me.z_rfid_14.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_14.TabIndex = 415
        Me.z_rfid_14.Visible = False
        '
        'z_rfid_13
        '
        Me.z_rfid_13.Location = New System.Drawing.Point(789, 507)
        Me.z_rfid_13.Name = "z_rfid_13"
        Me.z_rfid_13.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_13.TabIndex = 414
        Me.z_rfid_13.Visible = False
        '
        'z_rfid_12
        '
        Me.z_rfid_12.Location = New System.Drawing.Point(789, 490)
        Me.z_rfid_12.Name = "z_rfid_12"
        Me.z_rfid_12.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_12.TabIndex = 413
        Me.z_rfid_12.Visible = False
        '
        'z_rfid_11
        '
        Me.z_rfid_11.Location = New System.Drawing.Point(789, 468)
        Me.z_rfid_11.Name = "z_rfid_11"
        Me.z_rfid_11.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_11.TabIndex = 412
        Me.z_rfid_11.Visible = False
        '
        'z_rfid_10
        '
        Me.z_rfid_10.Location = New System.Drawing.Point(788, 443)
        Me.z_rfid_10.Name = "z_rfid_10"
        Me.z_rfid_10.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_10.TabIndex = 411
        Me.z_rfid_10.Visible = False
        '
        'z_rfid_9
        '
        Me.z_rfid_9.Location = New System.Drawing.Point(788, 424)
        Me.z_rfid_9.Name = "z_rfid_9"
        Me.z_rfid_9.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_9.TabIndex = 410
        Me.z_rfid_9.Visible = False
        '
        'z_rfid_8
        '
        Me.z_rfid_8.Location = New System.Drawing.Point(788, 402)
        Me.z_rfid_8.Name = "z_rfid_8"
        Me.z_rfid_8.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_8.TabIndex = 409
        Me.z_rfid_8.Visible = False
        '
        'z_rfid_7
        '
        Me.z_rfid_7.Location = New System.Drawing.Point(788, 381)
        Me.z_rfid_7.Name = "z_rfid_7"
        Me.z_rfid_7.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_7.TabIndex = 408
        Me.z_rfid_7.Visible = False
        '
        'z_rfid_6
        '
        Me.z_rfid_6.Location = New System.Drawing.Point(788, 359)
        Me.z_rfid_6.Name = "z_rfid_6"
        Me.z_rfid_6.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_6.TabIndex = 407
        Me.z_rfid_6.Visible = False
        '
        'z_rfid_5
        '
        Me.z_rfid_5.Location = New System.Drawing.Point(788, 339)
        Me.z_rfid_5.Name = "z_rfid_5"
        Me.z_rfid_5.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_5.TabIndex = 406
        Me.z_rfid_5.Visible = False
        '
        'z_rfid_4
        '
        Me.z_rfid_4.Location = New System.Drawing.Point(788, 320)
        Me.z_rfid_4.Name = "z_rfid_4"
        Me.z_rfid_4.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_4.TabIndex = 405
        Me.z_rfid_4.Visible = False
        '
        'z_rfid_3
        '
        Me.z_rfid_3.Location = New System.Drawing.Point(788, 298)
        Me.z_rfid_3.Name = "z_rfid_3"
        Me.z_rfid_3.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_3.TabIndex = 404
        Me.z_rfid_3.Visible = False
        '
        'z_rfid_2
        '
        Me.z_rfid_2.Location = New System.Drawing.Point(788, 277)
        Me.z_rfid_2.Name = "z_rfid_2"
        Me.z_rfid_2.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_2.TabIndex = 403
        Me.z_rfid_2.Visible = False
        '
        'z_rfid_1
        '
        Me.z_rfid_1.Location = New System.Drawing.Point(788, 255)
        Me.z_rfid_1.Name = "z_rfid_1"
        Me.z_rfid_1.Size = New System.Drawing.Size(24, 20)
        Me.z_rfid_1.TabIndex = 402
        Me.z_rfid_1.Visible = False
        '
        'IE_rfid_15
        '
        Me.IE_rfid_15.Location = New System.Drawing.Point(807, 542)
        Me.IE_rfid_15.Name = "IE_rfid_15"
        Me.IE_rfid_15.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_15.TabIndex = 432
        Me.IE_rfid_15.Visible = False
        '
        'IE_rfid_14
        '
        Me.IE_rfid_14.Location = New System.Drawing.Point(807, 523)
        Me.IE_rfid_14.Name = "IE_rfid_14"
        Me.IE_rfid_14.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_14.TabIndex = 431
        Me.IE_rfid_14.Visible = False
        '
        'IE_rfid_13
        '
        Me.IE_rfid_13.Location = New System.Drawing.Point(807, 501)
        Me.IE_rfid_13.Name = "IE_rfid_13"
        Me.IE_rfid_13.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_13.TabIndex = 430
        Me.IE_rfid_13.Visible = False
        '
        'IE_rfid_12
        '
        Me.IE_rfid_12.Location = New System.Drawing.Point(807, 484)
        Me.IE_rfid_12.Name = "IE_rfid_12"
        Me.IE_rfid_12.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_12.TabIndex = 429
        Me.IE_rfid_12.Visible = False
        '
        'IE_rfid_11
        '
        Me.IE_rfid_11.Location = New System.Drawing.Point(807, 462)
        Me.IE_rfid_11.Name = "IE_rfid_11"
        Me.IE_rfid_11.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_11.TabIndex = 428
        Me.IE_rfid_11.Visible = False
        '
        'IE_rfid_10
        '
        Me.IE_rfid_10.Location = New System.Drawing.Point(806, 437)
        Me.IE_rfid_10.Name = "IE_rfid_10"
        Me.IE_rfid_10.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_10.TabIndex = 427
        Me.IE_rfid_10.Visible = False
        '
        'IE_rfid_9
        '
        Me.IE_rfid_9.Location = New System.Drawing.Point(806, 418)
        Me.IE_rfid_9.Name = "IE_rfid_9"
        Me.IE_rfid_9.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_9.TabIndex = 426
        Me.IE_rfid_9.Visible = False
        '
        'IE_rfid_8
        '
        Me.IE_rfid_8.Location = New System.Drawing.Point(806, 396)
        Me.IE_rfid_8.Name = "IE_rfid_8"
        Me.IE_rfid_8.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_8.TabIndex = 425
        Me.IE_rfid_8.Visible = False
        '
        'IE_rfid_7
        '
        Me.IE_rfid_7.Location = New System.Drawing.Point(806, 375)
        Me.IE_rfid_7.Name = "IE_rfid_7"
        Me.IE_rfid_7.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_7.TabIndex = 424
        Me.IE_rfid_7.Visible = False
        '
        'IE_rfid_6
        '
        Me.IE_rfid_6.Location = New System.Drawing.Point(806, 353)
        Me.IE_rfid_6.Name = "IE_rfid_6"
        Me.IE_rfid_6.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_6.TabIndex = 423
        Me.IE_rfid_6.Visible = False
        '
        'IE_rfid_5
        '
        Me.IE_rfid_5.Location = New System.Drawing.Point(806, 333)
        Me.IE_rfid_5.Name = "IE_rfid_5"
        Me.IE_rfid_5.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_5.TabIndex = 422
        Me.IE_rfid_5.Visible = False
        '
        'IE_rfid_4
        '
        Me.IE_rfid_4.Location = New System.Drawing.Point(806, 314)
        Me.IE_rfid_4.Name = "IE_rfid_4"
        Me.IE_rfid_4.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_4.TabIndex = 421
        Me.IE_rfid_4.Visible = False
        '
        'IE_rfid_3
        '
        Me.IE_rfid_3.Location = New System.Drawing.Point(806, 292)
        Me.IE_rfid_3.Name = "IE_rfid_3"
        Me.IE_rfid_3.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_3.TabIndex = 420
        Me.IE_rfid_3.Visible = False
        '
        'IE_rfid_2
        '
        Me.IE_rfid_2.Location = New System.Drawing.Point(806, 271)
        Me.IE_rfid_2.Name = "IE_rfid_2"
        Me.IE_rfid_2.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_2.TabIndex = 419
        Me.IE_rfid_2.Visible = False
        '
        'IE_rfid_1
        '
        Me.IE_rfid_1.Location = New System.Drawing.Point(806, 249)
        Me.IE_rfid_1.Name = "IE_rfid_1"
        Me.IE_rfid_1.Size = New System.Drawing.Size(24, 20)
        Me.IE_rfid_1.TabIndex = 418
        Me.IE_rfid_1.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(365, 593)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 95)
        Me.ListBox1.TabIndex = 433
        Me.ListBox1.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(533, 585)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(120, 95)
        Me.ListBox2.TabIndex = 434
        Me.ListBox2.Visible = False
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.TabControl2)
        Me.Panel8.Location = New System.Drawing.Point(449, 122)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(590, 522)
        Me.Panel8.TabIndex = 436
        Me.Panel8.Visible = False
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.PANEL)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(4, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(581, 510)
        Me.TabControl2.TabIndex = 448
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_13)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_14)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_15)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_10)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_7)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_8)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_9)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_11)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_12)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_4)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_1)
        Me.TabPage3.Controls.Add(Me.Label70)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_2)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_3)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_5)
        Me.TabPage3.Controls.Add(Me.U_L_RFIDA_6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(573, 484)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Lecturas de Tarjeta recibidas"
        '
        'U_L_RFIDA_13
        '
        Me.U_L_RFIDA_13.Location = New System.Drawing.Point(50, 346)
        Me.U_L_RFIDA_13.Name = "U_L_RFIDA_13"
        Me.U_L_RFIDA_13.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_13.TabIndex = 180
        Me.U_L_RFIDA_13.Visible = False
        '
        'U_L_RFIDA_14
        '
        Me.U_L_RFIDA_14.Location = New System.Drawing.Point(50, 370)
        Me.U_L_RFIDA_14.Name = "U_L_RFIDA_14"
        Me.U_L_RFIDA_14.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_14.TabIndex = 181
        Me.U_L_RFIDA_14.Visible = False
        '
        'U_L_RFIDA_15
        '
        Me.U_L_RFIDA_15.Location = New System.Drawing.Point(50, 394)
        Me.U_L_RFIDA_15.Name = "U_L_RFIDA_15"
        Me.U_L_RFIDA_15.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_15.TabIndex = 182
        Me.U_L_RFIDA_15.Visible = False
        '
        'U_L_RFIDA_10
        '
        Me.U_L_RFIDA_10.Location = New System.Drawing.Point(50, 273)
        Me.U_L_RFIDA_10.Name = "U_L_RFIDA_10"
        Me.U_L_RFIDA_10.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_10.TabIndex = 177
        Me.U_L_RFIDA_10.Visible = False
        '
        'U_L_RFIDA_7
        '
        Me.U_L_RFIDA_7.Location = New System.Drawing.Point(50, 201)
        Me.U_L_RFIDA_7.Name = "U_L_RFIDA_7"
        Me.U_L_RFIDA_7.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_7.TabIndex = 174
        Me.U_L_RFIDA_7.Visible = False
        '
        'U_L_RFIDA_8
        '
        Me.U_L_RFIDA_8.Location = New System.Drawing.Point(50, 225)
        Me.U_L_RFIDA_8.Name = "U_L_RFIDA_8"
        Me.U_L_RFIDA_8.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_8.TabIndex = 175
        Me.U_L_RFIDA_8.Visible = False
        '
        'U_L_RFIDA_9
        '
        Me.U_L_RFIDA_9.Location = New System.Drawing.Point(50, 249)
        Me.U_L_RFIDA_9.Name = "U_L_RFIDA_9"
        Me.U_L_RFIDA_9.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_9.TabIndex = 176
        Me.U_L_RFIDA_9.Visible = False
        '
        'U_L_RFIDA_11
        '
        Me.U_L_RFIDA_11.Location = New System.Drawing.Point(50, 297)
        Me.U_L_RFIDA_11.Name = "U_L_RFIDA_11"
        Me.U_L_RFIDA_11.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_11.TabIndex = 178
        Me.U_L_RFIDA_11.Visible = False
        '
        'U_L_RFIDA_12
        '
        Me.U_L_RFIDA_12.Location = New System.Drawing.Point(50, 321)
        Me.U_L_RFIDA_12.Name = "U_L_RFIDA_12"
        Me.U_L_RFIDA_12.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_12.TabIndex = 179
        Me.U_L_RFIDA_12.Visible = False
        '
        'U_L_RFIDA_4
        '
        Me.U_L_RFIDA_4.Location = New System.Drawing.Point(50, 128)
        Me.U_L_RFIDA_4.Name = "U_L_RFIDA_4"
        Me.U_L_RFIDA_4.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_4.TabIndex = 171
        Me.U_L_RFIDA_4.Visible = False
        '
        'U_L_RFIDA_1
        '
        Me.U_L_RFIDA_1.Location = New System.Drawing.Point(50, 56)
        Me.U_L_RFIDA_1.Name = "U_L_RFIDA_1"
        Me.U_L_RFIDA_1.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_1.TabIndex = 166
        Me.U_L_RFIDA_1.Visible = False
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.ForeColor = System.Drawing.Color.White
        Me.Label70.Location = New System.Drawing.Point(5, 11)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(168, 13)
        Me.Label70.TabIndex = 167
        Me.Label70.Text = "Ultima lectura TAG / Tarjeta RFID"
        '
        'U_L_RFIDA_2
        '
        Me.U_L_RFIDA_2.Location = New System.Drawing.Point(50, 80)
        Me.U_L_RFIDA_2.Name = "U_L_RFIDA_2"
        Me.U_L_RFIDA_2.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_2.TabIndex = 169
        Me.U_L_RFIDA_2.Visible = False
        '
        'U_L_RFIDA_3
        '
        Me.U_L_RFIDA_3.Location = New System.Drawing.Point(50, 104)
        Me.U_L_RFIDA_3.Name = "U_L_RFIDA_3"
        Me.U_L_RFIDA_3.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_3.TabIndex = 170
        Me.U_L_RFIDA_3.Visible = False
        '
        'U_L_RFIDA_5
        '
        Me.U_L_RFIDA_5.Location = New System.Drawing.Point(50, 152)
        Me.U_L_RFIDA_5.Name = "U_L_RFIDA_5"
        Me.U_L_RFIDA_5.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_5.TabIndex = 172
        Me.U_L_RFIDA_5.Visible = False
        '
        'U_L_RFIDA_6
        '
        Me.U_L_RFIDA_6.Location = New System.Drawing.Point(50, 176)
        Me.U_L_RFIDA_6.Name = "U_L_RFIDA_6"
        Me.U_L_RFIDA_6.Size = New System.Drawing.Size(481, 20)
        Me.U_L_RFIDA_6.TabIndex = 173
        Me.U_L_RFIDA_6.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))

    End Sub

End Class
