Partial Class tpv
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpv))
        Me.modo_domi.Location = New System.Drawing.Point(1004, 207)
        Me.modo_domi.Name = "modo_domi"
        Me.modo_domi.Size = New System.Drawing.Size(18, 20)
        Me.modo_domi.TabIndex = 267
        Me.modo_domi.Text = "0"
        Me.modo_domi.Visible = False
        '
        'totc
        '
        Me.totc.Location = New System.Drawing.Point(1003, 189)
        Me.totc.Name = "totc"
        Me.totc.Size = New System.Drawing.Size(18, 20)
        Me.totc.TabIndex = 268
        Me.totc.Visible = False
        '
        'DNI_CLI
        '
        Me.DNI_CLI.Location = New System.Drawing.Point(1014, 663)
        Me.DNI_CLI.Name = "DNI_CLI"
        Me.DNI_CLI.Size = New System.Drawing.Size(18, 20)
        Me.DNI_CLI.TabIndex = 274
        Me.DNI_CLI.Visible = False
        '
        'DIRECC_CLI
        '
        Me.DIRECC_CLI.Location = New System.Drawing.Point(1012, 640)
        Me.DIRECC_CLI.Name = "DIRECC_CLI"
        Me.DIRECC_CLI.Size = New System.Drawing.Size(20, 20)
        Me.DIRECC_CLI.TabIndex = 273
        Me.DIRECC_CLI.Visible = False
        '
        'APEL_CLI
        '
        Me.APEL_CLI.Location = New System.Drawing.Point(1014, 614)
        Me.APEL_CLI.Name = "APEL_CLI"
        Me.APEL_CLI.Size = New System.Drawing.Size(18, 20)
        Me.APEL_CLI.TabIndex = 272
        Me.APEL_CLI.Visible = False
        '
        'impresora_facturas
        '
        Me.impresora_facturas.Location = New System.Drawing.Point(1013, 687)
        Me.impresora_facturas.Name = "impresora_facturas"
        Me.impresora_facturas.Size = New System.Drawing.Size(18, 20)
        Me.impresora_facturas.TabIndex = 275
        Me.impresora_facturas.Visible = False
        '
        'tipo_impresora_facturas
        '
        Me.tipo_impresora_facturas.Location = New System.Drawing.Point(1004, 167)
        Me.tipo_impresora_facturas.Name = "tipo_impresora_facturas"
        Me.tipo_impresora_facturas.Size = New System.Drawing.Size(18, 20)
        Me.tipo_impresora_facturas.TabIndex = 276
        Me.tipo_impresora_facturas.Visible = False
        '
        'obli_factura
        '
        Me.obli_factura.Location = New System.Drawing.Point(1006, 145)
        Me.obli_factura.Name = "obli_factura"
        Me.obli_factura.Size = New System.Drawing.Size(18, 20)
        Me.obli_factura.TabIndex = 277
        Me.obli_factura.Visible = False
        '
        'totfact
        '
        Me.totfact.Location = New System.Drawing.Point(1006, 124)
        Me.totfact.Name = "totfact"
        Me.totfact.Size = New System.Drawing.Size(18, 20)
        Me.totfact.TabIndex = 278
        Me.totfact.Visible = False
        '
        'grupo
        '
        Me.grupo.AutoSize = True
        Me.grupo.BackColor = System.Drawing.Color.White
        Me.grupo.Location = New System.Drawing.Point(312, 7)
        Me.grupo.Name = "grupo"
        Me.grupo.Size = New System.Drawing.Size(13, 13)
        Me.grupo.TabIndex = 279
        Me.grupo.Text = "0"
        '
        'grupo_f1
        '
        Me.grupo_f1.AutoSize = True
        Me.grupo_f1.Location = New System.Drawing.Point(336, 7)
        Me.grupo_f1.Name = "grupo_f1"
        Me.grupo_f1.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f1.TabIndex = 280
        Me.grupo_f1.Text = "0"
        Me.grupo_f1.Visible = False
        '
        'grupo_f2
        '
        Me.grupo_f2.AutoSize = True
        Me.grupo_f2.Location = New System.Drawing.Point(380, 6)
        Me.grupo_f2.Name = "grupo_f2"
        Me.grupo_f2.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f2.TabIndex = 281
        Me.grupo_f2.Text = "0"
        Me.grupo_f2.Visible = False
        '
        'grupo_f3
        '
        Me.grupo_f3.AutoSize = True
        Me.grupo_f3.Location = New System.Drawing.Point(460, 7)
        Me.grupo_f3.Name = "grupo_f3"
        Me.grupo_f3.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f3.TabIndex = 282
        Me.grupo_f3.Text = "0"
        Me.grupo_f3.Visible = False
        '
        'grupo_f4
        '
        Me.grupo_f4.AutoSize = True
        Me.grupo_f4.Location = New System.Drawing.Point(529, 6)
        Me.grupo_f4.Name = "grupo_f4"
        Me.grupo_f4.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f4.TabIndex = 283
        Me.grupo_f4.Text = "0"
        Me.grupo_f4.Visible = False
        '
        'grupo_f5
        '
        Me.grupo_f5.AutoSize = True
        Me.grupo_f5.Location = New System.Drawing.Point(611, 7)
        Me.grupo_f5.Name = "grupo_f5"
        Me.grupo_f5.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f5.TabIndex = 284
        Me.grupo_f5.Text = "0"
        Me.grupo_f5.Visible = False
        '
        'grupo_f6
        '
        Me.grupo_f6.AutoSize = True
        Me.grupo_f6.Location = New System.Drawing.Point(689, 7)
        Me.grupo_f6.Name = "grupo_f6"
        Me.grupo_f6.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f6.TabIndex = 285
        Me.grupo_f6.Text = "0"
        Me.grupo_f6.Visible = False
        '
        'grupo_f7
        '
        Me.grupo_f7.AutoSize = True
        Me.grupo_f7.Location = New System.Drawing.Point(766, 6)
        Me.grupo_f7.Name = "grupo_f7"
        Me.grupo_f7.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f7.TabIndex = 286
        Me.grupo_f7.Text = "0"
        Me.grupo_f7.Visible = False
        '
        'grupo_f8
        '
        Me.grupo_f8.AutoSize = True
        Me.grupo_f8.Location = New System.Drawing.Point(842, 7)
        Me.grupo_f8.Name = "grupo_f8"
        Me.grupo_f8.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f8.TabIndex = 287
        Me.grupo_f8.Text = "0"
        Me.grupo_f8.Visible = False
        '
        'grupo_f9
        '
        Me.grupo_f9.AutoSize = True
        Me.grupo_f9.Location = New System.Drawing.Point(914, 7)
        Me.grupo_f9.Name = "grupo_f9"
        Me.grupo_f9.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f9.TabIndex = 288
        Me.grupo_f9.Text = "0"
        Me.grupo_f9.Visible = False
        '
        'tel_cli
        '
        Me.tel_cli.Location = New System.Drawing.Point(1004, 100)
        Me.tel_cli.Name = "tel_cli"
        Me.tel_cli.Size = New System.Drawing.Size(20, 20)
        Me.tel_cli.TabIndex = 289
        Me.tel_cli.Visible = False
        '
        'version
        '
        Me.version.AutoSize = True
        Me.version.ForeColor = System.Drawing.Color.Black
        Me.version.Location = New System.Drawing.Point(537, 626)
        Me.version.Name = "version"
        Me.version.Size = New System.Drawing.Size(41, 13)
        Me.version.TabIndex = 290
        Me.version.Text = "version"
        '
        'cod_bar_s
        '
        Me.cod_bar_s.Location = New System.Drawing.Point(1004, 78)
        Me.cod_bar_s.Name = "cod_bar_s"
        Me.cod_bar_s.Size = New System.Drawing.Size(20, 20)
        Me.cod_bar_s.TabIndex = 292
        Me.cod_bar_s.Visible = False
        '
        'imp_fact_cont
        '
        Me.imp_fact_cont.Location = New System.Drawing.Point(1003, 7)
        Me.imp_fact_cont.Name = "imp_fact_cont"
        Me.imp_fact_cont.Size = New System.Drawing.Size(20, 20)
        Me.imp_fact_cont.TabIndex = 295
        Me.imp_fact_cont.Visible = False
        '
        'imp_fact_TC
        '
        Me.imp_fact_TC.Location = New System.Drawing.Point(1003, 29)
        Me.imp_fact_TC.Name = "imp_fact_TC"
        Me.imp_fact_TC.Size = New System.Drawing.Size(20, 20)
        Me.imp_fact_TC.TabIndex = 294
        Me.imp_fact_TC.Visible = False
        '
        'imp_fact_fide
        '
        Me.imp_fact_fide.Location = New System.Drawing.Point(1005, 53)
        Me.imp_fact_fide.Name = "imp_fact_fide"
        Me.imp_fact_fide.Size = New System.Drawing.Size(18, 20)
        Me.imp_fact_fide.TabIndex = 293
        Me.imp_fact_fide.Visible = False
        '
        'n_fact_f
        '
        Me.n_fact_f.Location = New System.Drawing.Point(834, 665)
        Me.n_fact_f.Name = "n_fact_f"
        Me.n_fact_f.Size = New System.Drawing.Size(18, 20)
        Me.n_fact_f.TabIndex = 298
        Me.n_fact_f.Text = "0"
        Me.n_fact_f.Visible = False
        '
        'n_fact_TC
        '
        Me.n_fact_TC.Location = New System.Drawing.Point(834, 641)
        Me.n_fact_TC.Name = "n_fact_TC"
        Me.n_fact_TC.Size = New System.Drawing.Size(18, 20)
        Me.n_fact_TC.TabIndex = 297
        Me.n_fact_TC.Text = "0"
        Me.n_fact_TC.Visible = False
        '
        'n_fact_c
        '
        Me.n_fact_c.Location = New System.Drawing.Point(833, 618)
        Me.n_fact_c.Name = "n_fact_c"
        Me.n_fact_c.Size = New System.Drawing.Size(20, 20)
        Me.n_fact_c.TabIndex = 296
        Me.n_fact_c.Text = "0"
        Me.n_fact_c.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.telefono)
        Me.Panel2.Controls.Add(Me.direccion)
        Me.Panel2.Controls.Add(Me.nif)
        Me.Panel2.Controls.Add(Me.nempresa)
        Me.Panel2.Location = New System.Drawing.Point(446, 669)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(413, 49)
        Me.Panel2.TabIndex = 299
        '
        'no_imprimir_Este_ticket
        '
        Me.no_imprimir_Este_ticket.Location = New System.Drawing.Point(1003, 454)
        Me.no_imprimir_Este_ticket.Name = "no_imprimir_Este_ticket"
        Me.no_imprimir_Este_ticket.Size = New System.Drawing.Size(18, 20)
        Me.no_imprimir_Este_ticket.TabIndex = 302
        Me.no_imprimir_Este_ticket.Text = "0"
        Me.no_imprimir_Este_ticket.Visible = False
        '
        'impri_image
        '
        Me.impri_image.Location = New System.Drawing.Point(952, 423)
        Me.impri_image.Name = "impri_image"
        Me.impri_image.Size = New System.Drawing.Size(18, 20)
        Me.impri_image.TabIndex = 304
        Me.impri_image.Visible = False
        '
        'impri_image_200
        '
        Me.impri_image_200.Location = New System.Drawing.Point(797, 423)
        Me.impri_image_200.Name = "impri_image_200"
        Me.impri_image_200.Size = New System.Drawing.Size(18, 20)
        Me.impri_image_200.TabIndex = 305
        Me.impri_image_200.Visible = False
        '
        'd_t
        '
        Me.d_t.Location = New System.Drawing.Point(249, 413)
        Me.d_t.Name = "d_t"
        Me.d_t.Size = New System.Drawing.Size(30, 20)
        Me.d_t.TabIndex = 306
        Me.d_t.Text = "0"
        Me.d_t.Visible = False
        '
        'd_temp
        '
        Me.d_temp.Location = New System.Drawing.Point(173, 413)
        Me.d_temp.Name = "d_temp"
        Me.d_temp.Size = New System.Drawing.Size(30, 20)
        Me.d_temp.TabIndex = 307
        Me.d_temp.Text = "0"
        Me.d_temp.Visible = False
        '
        'iv_f1
        '
        Me.iv_f1.AutoSize = True
        Me.iv_f1.Location = New System.Drawing.Point(362, 36)
        Me.iv_f1.Name = "iv_f1"
        Me.iv_f1.Size = New System.Drawing.Size(13, 13)
        Me.iv_f1.TabIndex = 308
        Me.iv_f1.Text = "0"
        Me.iv_f1.Visible = False
        '
        'iv_f2
        '
        Me.iv_f2.AutoSize = True
        Me.iv_f2.Location = New System.Drawing.Point(428, 36)
        Me.iv_f2.Name = "iv_f2"
        Me.iv_f2.Size = New System.Drawing.Size(13, 13)
        Me.iv_f2.TabIndex = 309
        Me.iv_f2.Text = "0"
        Me.iv_f2.Visible = False
        '
        'iv_f3
        '
        Me.iv_f3.AutoSize = True
        Me.iv_f3.Location = New System.Drawing.Point(499, 36)
        Me.iv_f3.Name = "iv_f3"
        Me.iv_f3.Size = New System.Drawing.Size(13, 13)
        Me.iv_f3.TabIndex = 310
        Me.iv_f3.Text = "0"
        Me.iv_f3.Visible = False
        '
        'iv_f4
        '
        Me.iv_f4.AutoSize = True
        Me.iv_f4.Location = New System.Drawing.Point(568, 36)
        Me.iv_f4.Name = "iv_f4"
        Me.iv_f4.Size = New System.Drawing.Size(13, 13)
        Me.iv_f4.TabIndex = 311
        Me.iv_f4.Text = "0"
        Me.iv_f4.Visible = False
        '
        'iv_f5
        '
        Me.iv_f5.AutoSize = True
        Me.iv_f5.Location = New System.Drawing.Point(638, 36)
        Me.iv_f5.Name = "iv_f5"
        Me.iv_f5.Size = New System.Drawing.Size(13, 13)
        Me.iv_f5.TabIndex = 312
        Me.iv_f5.Text = "0"
        Me.iv_f5.Visible = False
        '
        'iv_f6
        '
        Me.iv_f6.AutoSize = True
        Me.iv_f6.Location = New System.Drawing.Point(707, 36)
        Me.iv_f6.Name = "iv_f6"
        Me.iv_f6.Size = New System.Drawing.Size(13, 13)
        Me.iv_f6.TabIndex = 313
        Me.iv_f6.Text = "0"
        Me.iv_f6.Visible = False
        '
        'iv_f7
        '
        Me.iv_f7.AutoSize = True
        Me.iv_f7.Location = New System.Drawing.Point(778, 36)
        Me.iv_f7.Name = "iv_f7"
        Me.iv_f7.Size = New System.Drawing.Size(13, 13)
        Me.iv_f7.TabIndex = 314
        Me.iv_f7.Text = "0"
        Me.iv_f7.Visible = False
        '
        'iv_f8
        '
        Me.iv_f8.AutoSize = True
        Me.iv_f8.Location = New System.Drawing.Point(848, 36)
        Me.iv_f8.Name = "iv_f8"
        Me.iv_f8.Size = New System.Drawing.Size(13, 13)
        Me.iv_f8.TabIndex = 315
        Me.iv_f8.Text = "0"
        Me.iv_f8.Visible = False
        '
        'iv_f9
        '
        Me.iv_f9.AutoSize = True
        Me.iv_f9.Location = New System.Drawing.Point(909, 36)
        Me.iv_f9.Name = "iv_f9"
        Me.iv_f9.Size = New System.Drawing.Size(13, 13)
        Me.iv_f9.TabIndex = 316
        Me.iv_f9.Text = "0"
        Me.iv_f9.Visible = False
        '
        'iva_ing
        '
        Me.iva_ing.AutoSize = True
        Me.iva_ing.Location = New System.Drawing.Point(325, 420)
        Me.iva_ing.Name = "iva_ing"
        Me.iva_ing.Size = New System.Drawing.Size(39, 13)
        Me.iva_ing.TabIndex = 317
        Me.iva_ing.Text = "Label8"
        Me.iva_ing.Visible = False
        '
        'n_veces_mal
        '
        Me.n_veces_mal.AutoSize = True
        Me.n_veces_mal.BackColor = System.Drawing.Color.Transparent
        Me.n_veces_mal.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_veces_mal.ForeColor = System.Drawing.Color.White
        Me.n_veces_mal.Location = New System.Drawing.Point(597, 725)
        Me.n_veces_mal.Name = "n_veces_mal"
        Me.n_veces_mal.Size = New System.Drawing.Size(10, 12)
        Me.n_veces_mal.TabIndex = 369
        Me.n_veces_mal.Text = "0"
        '
        'n_veces
        '
        Me.n_veces.AutoSize = True
        Me.n_veces.BackColor = System.Drawing.Color.Transparent
        Me.n_veces.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_veces.Location = New System.Drawing.Point(550, 725)
        Me.n_veces.Name = "n_veces"
        Me.n_veces.Size = New System.Drawing.Size(10, 12)
        Me.n_veces.TabIndex = 368
        Me.n_veces.Text = "0"
        '
        'ah
        '
        Me.ah.AutoSize = True
        Me.ah.BackColor = System.Drawing.Color.Transparent
        Me.ah.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ah.Location = New System.Drawing.Point(692, 725)
        Me.ah.Name = "ah"
        Me.ah.Size = New System.Drawing.Size(10, 12)
        Me.ah.TabIndex = 371
        Me.ah.Text = "0"
        Me.ah.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 2000
        '
        'nt_t_apar
        '
        Me.nt_t_apar.BackColor = System.Drawing.Color.Salmon
        Me.nt_t_apar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nt_t_apar.Location = New System.Drawing.Point(839, 498)
        Me.nt_t_apar.Name = "nt_t_apar"
        Me.nt_t_apar.Size = New System.Drawing.Size(24, 15)
        Me.nt_t_apar.TabIndex = 372
        Me.nt_t_apar.Text = "0"
        Me.nt_t_apar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.nt_t_apar.Visible = False
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.Gainsboro
        Me.Button33.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button33.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button33.Location = New System.Drawing.Point(299, 662)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(70, 70)
        Me.Button33.TabIndex = 373
        Me.Button33.Text = "Pases / Bonos por Codigo"
        Me.Button33.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Gainsboro
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button19.Location = New System.Drawing.Point(512, 518)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(70, 70)
        Me.Button19.TabIndex = 0
        Me.Button19.Text = " "
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.Gainsboro
        Me.Button32.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button32.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button32.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Image = CType(resources.GetObject("Button32.Image"), System.Drawing.Image)
        Me.Button32.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button32.Location = New System.Drawing.Point(654, 590)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(70, 70)
        Me.Button32.TabIndex = 370
        Me.Button32.Text = "Listado de Cursos / Abonos"
        Me.Button32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button32.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(188, 224)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox3.TabIndex = 303
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.Gainsboro
        Me.Button30.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button30.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button30.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Image = CType(resources.GetObject("Button30.Image"), System.Drawing.Image)
        Me.Button30.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button30.Location = New System.Drawing.Point(796, 590)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(70, 70)
        Me.Button30.TabIndex = 301
        Me.Button30.Text = "Vales"
        Me.Button30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.Gainsboro
        Me.Button29.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button29.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button29.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Image = CType(resources.GetObject("Button29.Image"), System.Drawing.Image)
        Me.Button29.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button29.Location = New System.Drawing.Point(725, 590)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(70, 70)
        Me.Button29.TabIndex = 300
        Me.Button29.Text = "NO imprimir este Ticket"
        Me.Button29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Gainsboro
        Me.Button28.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button28.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button28.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Image = CType(resources.GetObject("Button28.Image"), System.Drawing.Image)
        Me.Button28.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button28.Location = New System.Drawing.Point(370, 590)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(70, 70)
        Me.Button28.TabIndex = 291
        Me.Button28.Text = "Varios"
        Me.Button28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.Gainsboro
        Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Image = CType(resources.GetObject("Button24.Image"), System.Drawing.Image)
        Me.Button24.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button24.Location = New System.Drawing.Point(298, 518)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(70, 70)
        Me.Button24.TabIndex = 271
        Me.Button24.Text = "Modificar Importe Linea"
        Me.Button24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.Gainsboro
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button23.Location = New System.Drawing.Point(796, 518)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(70, 70)
        Me.Button23.TabIndex = 270
        Me.Button23.Text = "Buscar Articulo"
        Me.Button23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Gainsboro
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.Location = New System.Drawing.Point(725, 518)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(70, 70)
        Me.Button6.TabIndex = 269
        Me.Button6.Text = "Crear Factura"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button6.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(450, 604)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(63, 53)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 226
        Me.PictureBox2.TabStop = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Gainsboro
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button18.Location = New System.Drawing.Point(583, 518)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(70, 70)
        Me.Button18.TabIndex = 220
        Me.Button18.Text = " Cobro Fracionado"
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.Gainsboro
        Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button20.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button20.Location = New System.Drawing.Point(654, 518)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(70, 70)
        Me.Button20.TabIndex = 218
        Me.Button20.Text = "Apuntarse a Cursos / Abonos"
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.Gainsboro
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Me.Button21.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button21.Location = New System.Drawing.Point(441, 518)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(70, 70)
        Me.Button21.TabIndex = 217
        Me.Button21.Text = " Cliente Contado"
        Me.Button21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.Gainsboro
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button22.Location = New System.Drawing.Point(370, 518)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(70, 70)
        Me.Button22.TabIndex = 216
        Me.Button22.Text = " Cliente"
        Me.Button22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Gainsboro
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button17.Location = New System.Drawing.Point(796, 446)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(70, 70)
        Me.Button17.TabIndex = 213
        Me.Button17.Text = "Tickets Aparcados"
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.Gainsboro
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button16.Location = New System.Drawing.Point(725, 446)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(70, 70)
        Me.Button16.TabIndex = 212
        Me.Button16.Text = "Ultimos Tickets"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Gainsboro
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button15.Location = New System.Drawing.Point(583, 446)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(70, 70)
        Me.Button15.TabIndex = 211
        Me.Button15.Text = "Reservas"
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Gainsboro
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button14.Location = New System.Drawing.Point(512, 446)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(70, 70)
        Me.Button14.TabIndex = 210
        Me.Button14.Text = "Salas"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Gainsboro
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.Location = New System.Drawing.Point(654, 446)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(70, 70)
        Me.Button4.TabIndex = 209
        Me.Button4.Text = "Imprimir Ticket"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Gainsboro
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button13.Location = New System.Drawing.Point(441, 446)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(70, 70)
        Me.Button13.TabIndex = 205
        Me.Button13.Text = "Apertura de Cajon"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Gainsboro
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.Location = New System.Drawing.Point(370, 446)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 70)
        Me.Button7.TabIndex = 180
        Me.Button7.Text = "Vendedor"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Gainsboro
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.Location = New System.Drawing.Point(299, 590)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(70, 70)
        Me.Button5.TabIndex = 178
        Me.Button5.Text = "Invitacion"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.Location = New System.Drawing.Point(299, 446)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 70)
        Me.Button2.TabIndex = 177
        Me.Button2.Text = "Borrar Linea"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'boton_apar_ticket
        '
        Me.boton_apar_ticket.BackColor = System.Drawing.Color.Gainsboro
        Me.boton_apar_ticket.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.boton_apar_ticket.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.boton_apar_ticket.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.boton_apar_ticket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.boton_apar_ticket.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boton_apar_ticket.Image = CType(resources.GetObject("boton_apar_ticket.Image"), System.Drawing.Image)
        Me.boton_apar_ticket.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.boton_apar_ticket.Location = New System.Drawing.Point(867, 518)
        Me.boton_apar_ticket.Name = "boton_apar_ticket"
        Me.boton_apar_ticket.Size = New System.Drawing.Size(141, 70)
        Me.boton_apar_ticket.TabIndex = 107
        Me.boton_apar_ticket.Text = "Aparcar Ticket"
        Me.boton_apar_ticket.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.boton_apar_ticket.UseVisualStyleBackColor = False
        '
        'sigart
        '
        Me.sigart.BackColor = System.Drawing.Color.Gainsboro
        Me.sigart.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.sigart.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.sigart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.sigart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sigart.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sigart.Image = CType(resources.GetObject("sigart.Image"), System.Drawing.Image)
        Me.sigart.Location = New System.Drawing.Point(975, 133)
        Me.sigart.Name = "sigart"
        Me.sigart.Size = New System.Drawing.Size(35, 70)
        Me.sigart.TabIndex = 104
        Me.sigart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.sigart.UseVisualStyleBackColor = False
        '
        'antart
        '
        Me.antart.BackColor = System.Drawing.Color.Gainsboro
        Me.antart.Enabled = False
        Me.antart.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.antart.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.antart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.antart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.antart.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.antart.Image = CType(resources.GetObject("antart.Image"), System.Drawing.Image)
        Me.antart.Location = New System.Drawing.Point(938, 133)
        Me.antart.Name = "antart"
        Me.antart.Size = New System.Drawing.Size(35, 70)
        Me.antart.TabIndex = 103
        Me.antart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.antart.UseVisualStyleBackColor = False
        '
        'Button54
        '
        Me.Button54.BackColor = System.Drawing.Color.Gainsboro
        Me.Button54.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button54.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button54.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button54.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button54.Image = CType(resources.GetObject("Button54.Image"), System.Drawing.Image)
        Me.Button54.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button54.Location = New System.Drawing.Point(867, 590)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(143, 142)
        Me.Button54.TabIndex = 55
        Me.Button54.Text = "Cerrar Ticket"
        Me.Button54.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button54.UseVisualStyleBackColor = False
        '
        'sig
        '
        Me.sig.BackColor = System.Drawing.Color.Gainsboro
        Me.sig.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.sig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.sig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.sig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sig.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sig.Image = CType(resources.GetObject("sig.Image"), System.Drawing.Image)
        Me.sig.Location = New System.Drawing.Point(975, 29)
        Me.sig.Name = "sig"
        Me.sig.Size = New System.Drawing.Size(35, 70)
        Me.sig.TabIndex = 14
        Me.sig.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.sig.UseVisualStyleBackColor = False
        '
        'ant
        '
        Me.ant.BackColor = System.Drawing.Color.Gainsboro
        Me.ant.Enabled = False
        Me.ant.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ant.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.ant.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.ant.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ant.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ant.Image = CType(resources.GetObject("ant.Image"), System.Drawing.Image)
        Me.ant.Location = New System.Drawing.Point(938, 29)
        Me.ant.Name = "ant"
        Me.ant.Size = New System.Drawing.Size(35, 70)
        Me.ant.TabIndex = 13
        Me.ant.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ant.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(478, 479)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 42)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.Location = New System.Drawing.Point(867, 446)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 70)
        Me.Button1.TabIndex = 200
        Me.Button1.Text = "Salir"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.Gainsboro
        Me.Button34.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button34.Location = New System.Drawing.Point(370, 662)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(70, 70)
        Me.Button34.TabIndex = 374
        Me.Button34.Text = "Reservas de Maquinas"
        Me.Button34.UseVisualStyleBackColor = False
        '
        'tpv
        '
        Me.AcceptButton = Me.Button19
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.nt_t_apar)
        Me.Controls.Add(Me.ah)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.n_veces_mal)
        Me.Controls.Add(Me.n_veces)
        Me.Controls.Add(Me.iva_ing)
        Me.Controls.Add(Me.iv_f9)
        Me.Controls.Add(Me.iv_f8)
        Me.Controls.Add(Me.iv_f7)
        Me.Controls.Add(Me.iv_f6)
        Me.Controls.Add(Me.iv_f5)
        Me.Controls.Add(Me.iv_f4)
        Me.Controls.Add(Me.iv_f3)
        Me.Controls.Add(Me.iv_f2)
        Me.Controls.Add(Me.iv_f1)
        Me.Controls.Add(Me.d_temp)
        Me.Controls.Add(Me.d_t)
        Me.Controls.Add(Me.impri_image_200)
        Me.Controls.Add(Me.impri_image)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.no_imprimir_Este_ticket)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.n_fact_f)
        Me.Controls.Add(Me.n_fact_TC)
        Me.Controls.Add(Me.n_fact_c)
        Me.Controls.Add(Me.imp_fact_cont)
        Me.Controls.Add(Me.imp_fact_TC)
        Me.Controls.Add(Me.imp_fact_fide)
        Me.Controls.Add(Me.cod_bar_s)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.version)
        Me.Controls.Add(Me.tel_cli)
        Me.Controls.Add(Me.grupo_f9)
        Me.Controls.Add(Me.grupo_f8)
        Me.Controls.Add(Me.grupo_f7)
        Me.Controls.Add(Me.grupo_f6)
        Me.Controls.Add(Me.grupo_f5)
        Me.Controls.Add(Me.grupo_f4)
        Me.Controls.Add(Me.grupo_f3)
        Me.Controls.Add(Me.grupo_f2)

    End Sub
End Class
