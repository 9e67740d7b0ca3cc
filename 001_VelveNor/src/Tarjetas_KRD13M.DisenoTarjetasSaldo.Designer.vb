Partial Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'cWriteKey
        '
        Me.cWriteKey.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.cWriteKey.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.cWriteKey.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cWriteKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cWriteKey.Location = New System.Drawing.Point(281, 40)
        Me.cWriteKey.Name = "cWriteKey"
        Me.cWriteKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cWriteKey.Size = New System.Drawing.Size(97, 25)
        Me.cWriteKey.TabIndex = 11
        Me.cWriteKey.Text = "WriteKeyE2P"
        Me.cWriteKey.UseVisualStyleBackColor = False
        '
        'eValKey
        '
        Me.eValKey.AcceptsReturn = True
        Me.eValKey.BackColor = System.Drawing.SystemColors.Window
        Me.eValKey.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.eValKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eValKey.ForeColor = System.Drawing.SystemColors.WindowText
        Me.eValKey.Location = New System.Drawing.Point(136, 43)
        Me.eValKey.MaxLength = 12
        Me.eValKey.Name = "eValKey"
        Me.eValKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.eValKey.Size = New System.Drawing.Size(97, 21)
        Me.eValKey.TabIndex = 10
        Me.eValKey.Text = "FFFFFFFFFFFF"
        Me.eValKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cLabel_13
        '
        Me.cLabel_13.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cLabel_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_13.Location = New System.Drawing.Point(33, 23)
        Me.cLabel_13.Name = "cLabel_13"
        Me.cLabel_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_13.Size = New System.Drawing.Size(64, 17)
        Me.cLabel_13.TabIndex = 56
        Me.cLabel_13.Text = "Posición"
        Me.cLabel_13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cLabel_14
        '
        Me.cLabel_14.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cLabel_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_14.Location = New System.Drawing.Point(136, 23)
        Me.cLabel_14.Name = "cLabel_14"
        Me.cLabel_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_14.Size = New System.Drawing.Size(97, 17)
        Me.cLabel_14.TabIndex = 55
        Me.cLabel_14.Text = "Key"
        Me.cLabel_14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdConfig
        '
        Me.cmdConfig.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConfig.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConfig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConfig.Location = New System.Drawing.Point(80, 189)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConfig.Size = New System.Drawing.Size(111, 25)
        Me.cmdConfig.TabIndex = 199
        Me.cmdConfig.Text = "Configuración..."
        Me.cmdConfig.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(150, 181)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(131, 13)
        Me.Label40.TabIndex = 278
        Me.Label40.Text = " 4 digitos del 0000 al 9999"
        '
        'cmdStop
        '
        Me.cmdStop.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStop.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdStop.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.cmdStop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.cmdStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStop.Location = New System.Drawing.Point(512, 565)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStop.Size = New System.Drawing.Size(139, 36)
        Me.cmdStop.TabIndex = 327
        Me.cmdStop.Text = "Stop"
        Me.cmdStop.UseVisualStyleBackColor = False
        '
        'txtWriteBlock
        '
        Me.txtWriteBlock.AcceptsReturn = True
        Me.txtWriteBlock.BackColor = System.Drawing.SystemColors.Window
        Me.txtWriteBlock.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWriteBlock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWriteBlock.Location = New System.Drawing.Point(584, 539)
        Me.txtWriteBlock.MaxLength = 32
        Me.txtWriteBlock.Name = "txtWriteBlock"
        Me.txtWriteBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWriteBlock.Size = New System.Drawing.Size(209, 20)
        Me.txtWriteBlock.TabIndex = 324
        Me.txtWriteBlock.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cLabel_20
        '
        Me.cLabel_20.BackColor = System.Drawing.Color.Transparent
        Me.cLabel_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cLabel_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_20.Location = New System.Drawing.Point(525, 543)
        Me.cLabel_20.Name = "cLabel_20"
        Me.cLabel_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_20.Size = New System.Drawing.Size(53, 17)
        Me.cLabel_20.TabIndex = 328
        Me.cLabel_20.Text = "Datos:"
        Me.cLabel_20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdStart
        '
        Me.cmdStart.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStart.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdStart.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.cmdStart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.cmdStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStart.Location = New System.Drawing.Point(361, 565)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStart.Size = New System.Drawing.Size(139, 36)
        Me.cmdStart.TabIndex = 326
        Me.cmdStart.Text = "Iniciar"
        Me.cmdStart.UseVisualStyleBackColor = False
        '
        'cmdGetFrwVersion
        '
        Me.cmdGetFrwVersion.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetFrwVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetFrwVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetFrwVersion.Location = New System.Drawing.Point(17, 88)
        Me.cmdGetFrwVersion.Name = "cmdGetFrwVersion"
        Me.cmdGetFrwVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetFrwVersion.Size = New System.Drawing.Size(111, 25)
        Me.cmdGetFrwVersion.TabIndex = 196
        Me.cmdGetFrwVersion.Text = "Get FW Version"
        Me.cmdGetFrwVersion.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1509, 575)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 323
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdHotReset
        '
        Me.cmdHotReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHotReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHotReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHotReset.Location = New System.Drawing.Point(17, 56)
        Me.cmdHotReset.Name = "cmdHotReset"
        Me.cmdHotReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHotReset.Size = New System.Drawing.Size(111, 25)
        Me.cmdHotReset.TabIndex = 197
        Me.cmdHotReset.Text = "Hot Reset"
        Me.cmdHotReset.UseVisualStyleBackColor = False
        '
        'cmdTestLink
        '
        Me.cmdTestLink.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTestLink.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTestLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTestLink.Location = New System.Drawing.Point(17, 24)
        Me.cmdTestLink.Name = "cmdTestLink"
        Me.cmdTestLink.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTestLink.Size = New System.Drawing.Size(111, 25)
        Me.cmdTestLink.TabIndex = 198
        Me.cmdTestLink.Text = "Test Node Link"
        Me.cmdTestLink.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.Button6)
        Me.TabPage4.Controls.Add(Me.r_2)
        Me.TabPage4.Controls.Add(Me.Label40)
        Me.TabPage4.Controls.Add(Me.Label41)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(435, 472)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Alta Rápida de Tarjetas"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(174, 77)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(83, 13)
        Me.Label41.TabIndex = 277
        Me.Label41.Text = "Cod. Instalacion"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(357, 13)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(443, 498)
        Me.TabControl1.TabIndex = 339
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.TabControl2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(435, 472)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Tarjeta Usuario"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Location = New System.Drawing.Point(3, 8)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(429, 461)
        Me.TabControl2.TabIndex = 286
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.GroupBox12)
        Me.TabPage5.Controls.Add(Me.Label53)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(421, 435)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Crear Tarjeta Normal"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label64)
        Me.GroupBox12.Controls.Add(Me.Button5)
        Me.GroupBox12.Controls.Add(Me.u_5)
        Me.GroupBox12.Controls.Add(Me.u_4)
        Me.GroupBox12.Controls.Add(Me.u_1)
        Me.GroupBox12.Controls.Add(Me.Label5)
        Me.GroupBox12.Controls.Add(Me.Label39)
        Me.GroupBox12.Controls.Add(Me.Label35)
        Me.GroupBox12.Controls.Add(Me.Label38)
        Me.GroupBox12.Controls.Add(Me.Label36)
        Me.GroupBox12.Controls.Add(Me.u_3)
        Me.GroupBox12.Controls.Add(Me.U_2)
        Me.GroupBox12.Controls.Add(Me.Label37)
        Me.GroupBox12.Location = New System.Drawing.Point(9, 14)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(397, 117)
        Me.GroupBox12.TabIndex = 320
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Crear Tarjeta Usuario"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ForeColor = System.Drawing.Color.DimGray
        Me.Label64.Location = New System.Drawing.Point(20, 133)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(79, 13)
        Me.Label64.TabIndex = 286
        Me.Label64.Text = "Digitos internos"
        Me.Label64.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Gainsboro
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(141, 80)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(141, 23)
        Me.Button5.TabIndex = 284
        Me.Button5.Text = "Establecer"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'u_5
        '
        Me.u_5.AutoSize = True
        Me.u_5.ForeColor = System.Drawing.Color.DimGray
        Me.u_5.Location = New System.Drawing.Point(147, 134)
        Me.u_5.Name = "u_5"
        Me.u_5.Size = New System.Drawing.Size(139, 13)
        Me.u_5.TabIndex = 285
        Me.u_5.Text = "FFFFFFFFFFFFFFFFFFFFFF"
        Me.u_5.Visible = False
        '
        'u_4
        '
        Me.u_4.AutoSize = True
        Me.u_4.ForeColor = System.Drawing.Color.DimGray
        Me.u_4.Location = New System.Drawing.Point(147, 106)
        Me.u_4.Name = "u_4"
        Me.u_4.Size = New System.Drawing.Size(14, 13)
        Me.u_4.TabIndex = 274
        Me.u_4.Text = "C"
        '
        'u_1
        '
        Me.u_1.AutoSize = True
        Me.u_1.ForeColor = System.Drawing.Color.DimGray
        Me.u_1.Location = New System.Drawing.Point(368, 26)
        Me.u_1.Name = "u_1"
        Me.u_1.Size = New System.Drawing.Size(19, 13)
        Me.u_1.TabIndex = 271
        Me.u_1.Text = "10"
        Me.u_1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(20, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 277
        Me.Label5.Text = "Checksum Control"
        Me.Label5.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(16, 32)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(83, 13)
        Me.Label39.TabIndex = 270
        Me.Label39.Text = "Cod. Instalacion"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(16, 55)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 13)
        Me.Label35.TabIndex = 272
        Me.Label35.Text = "Nº Usuario"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.DimGray
        Me.Label38.Location = New System.Drawing.Point(246, 26)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(28, 13)
        Me.Label38.TabIndex = 269
        Me.Label38.Text = "Tipo"
        Me.Label38.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(210, 57)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(119, 13)
        Me.Label36.TabIndex = 276
        Me.Label36.Text = " 3 digitos del 000 al 999"
        '
        'u_3
        '
        Me.u_3.Location = New System.Drawing.Point(141, 54)
        Me.u_3.MaxLength = 3
        Me.u_3.Name = "u_3"
        Me.u_3.Size = New System.Drawing.Size(38, 20)
        Me.u_3.TabIndex = 268
        Me.u_3.Text = "000"
        '
        'U_2
        '
        Me.U_2.Location = New System.Drawing.Point(141, 29)
        Me.U_2.MaxLength = 4
        Me.U_2.Name = "U_2"
        Me.U_2.Size = New System.Drawing.Size(38, 20)
        Me.U_2.TabIndex = 267
        Me.U_2.Text = "0000"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(210, 32)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(131, 13)
        Me.Label37.TabIndex = 275
        Me.Label37.Text = " 4 digitos del 0000 al 9999"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(19, 402)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(387, 26)
        Me.Label53.TabIndex = 319
        Me.Label53.Text = "Despues de hacer clic en 'Establecer' hacer clic en 'Start' para iniciar el proce" & _
            "so." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Antes de realizar otra operacion distinta hacer clic en 'Stop'."
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.GroupBox14)
        Me.TabPage6.Controls.Add(Me.GroupBox13)
        Me.TabPage6.Controls.Add(Me.Button10)
        Me.TabPage6.Controls.Add(Me.Label44)
        Me.TabPage6.Controls.Add(Me.GroupBox8)
        Me.TabPage6.Controls.Add(Me.GroupBox7)
        Me.TabPage6.Controls.Add(Me.TextBox1)
        Me.TabPage6.Controls.Add(Me.s2)
        Me.TabPage6.Controls.Add(Me.s1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(421, 435)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Saldo de Tarjeta Prepago"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.n_s)
        Me.GroupBox14.Controls.Add(Me.s_a)
        Me.GroupBox14.Controls.Add(Me.Label58)
        Me.GroupBox14.Controls.Add(Me.Label57)
        Me.GroupBox14.Controls.Add(Me.Label56)
        Me.GroupBox14.Controls.Add(Me.Button14)
        Me.GroupBox14.Controls.Add(Me.s_r)
        Me.GroupBox14.Location = New System.Drawing.Point(183, 257)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(228, 94)
        Me.GroupBox14.TabIndex = 321
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "2º Recarga de Saldo Tarjeta"
        '
        'n_s
        '
        Me.n_s.AutoSize = True
        Me.n_s.ForeColor = System.Drawing.Color.DimGray
        Me.n_s.Location = New System.Drawing.Point(165, 36)
        Me.n_s.Name = "n_s"
        Me.n_s.Size = New System.Drawing.Size(10, 13)
        Me.n_s.TabIndex = 307
        Me.n_s.Text = "-"
        '
        's_a
        '
        Me.s_a.AutoSize = True
        Me.s_a.ForeColor = System.Drawing.Color.DimGray
        Me.s_a.Location = New System.Drawing.Point(13, 37)
        Me.s_a.Name = "s_a"
        Me.s_a.Size = New System.Drawing.Size(10, 13)
        Me.s_a.TabIndex = 306
        Me.s_a.Text = "-"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(163, 20)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(48, 9)
        Me.Label58.TabIndex = 305
        Me.Label58.Text = "Nuevo Saldo"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(76, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(60, 9)
        Me.Label57.TabIndex = 304
        Me.Label57.Text = "Cant. a recargar"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(6, 20)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(47, 9)
        Me.Label56.TabIndex = 303
        Me.Label56.Text = "Saldo Actual"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(33, 65)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(141, 23)
        Me.Button14.TabIndex = 302
        Me.Button14.Text = "Recargar"
        Me.Button14.UseVisualStyleBackColor = True
        '
        's_r
        '
        Me.s_r.AcceptsReturn = True
        Me.s_r.BackColor = System.Drawing.SystemColors.Window
        Me.s_r.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.s_r.ForeColor = System.Drawing.SystemColors.WindowText
        Me.s_r.Location = New System.Drawing.Point(78, 34)
        Me.s_r.MaxLength = 32
        Me.s_r.Name = "s_r"
        Me.s_r.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.s_r.Size = New System.Drawing.Size(64, 20)
        Me.s_r.TabIndex = 300
        Me.s_r.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Button8)
        Me.GroupBox13.Controls.Add(Me.consul_saldo)
        Me.GroupBox13.Location = New System.Drawing.Point(10, 257)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(167, 94)
        Me.GroupBox13.TabIndex = 320
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "1º Consulta de Saldo Tarjeta"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(12, 19)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(141, 23)
        Me.Button8.TabIndex = 302
        Me.Button8.Text = "Consultar"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'consul_saldo
        '
        Me.consul_saldo.AcceptsReturn = True
        Me.consul_saldo.BackColor = System.Drawing.SystemColors.Window
        Me.consul_saldo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.consul_saldo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.consul_saldo.Location = New System.Drawing.Point(53, 48)
        Me.consul_saldo.MaxLength = 32
        Me.consul_saldo.Name = "consul_saldo"
        Me.consul_saldo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.consul_saldo.Size = New System.Drawing.Size(100, 20)
        Me.consul_saldo.TabIndex = 300
        Me.consul_saldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(132, 357)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(197, 30)
        Me.Button10.TabIndex = 319
        Me.Button10.Text = "Listado de Recargas de Saldo"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(19, 389)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(387, 48)
        Me.Label44.TabIndex = 318
        Me.Label44.Text = "Despues de hacer clic en 'Establecer', 'Consulltar' ó 'Recargar' hacer clic en 'S" & _
            "tart' para iniciar el proceso y pasar la tarjeta(s)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Antes de realizar otra " & _
            "operacion distinta hacer clic en 'Stop'."
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label45)
        Me.GroupBox8.Controls.Add(Me.txtsalval)
        Me.GroupBox8.Controls.Add(Me.Button13)
        Me.GroupBox8.Location = New System.Drawing.Point(10, 177)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(401, 74)
        Me.GroupBox8.TabIndex = 317
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Establecer Saldo Tarjeta"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(44, 28)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(69, 13)
        Me.Label45.TabIndex = 310
        Me.Label45.Text = "Nuevo Saldo"
        '
        'txtsalval
        '
        Me.txtsalval.Location = New System.Drawing.Point(150, 20)
        Me.txtsalval.Name = "txtsalval"
        Me.txtsalval.Size = New System.Drawing.Size(100, 20)
        Me.txtsalval.TabIndex = 312
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(150, 44)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(141, 23)
        Me.Button13.TabIndex = 311
        Me.Button13.Text = "Establecer"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label65)
        Me.GroupBox7.Controls.Add(Me.Button7)
        Me.GroupBox7.Controls.Add(Me.Label51)
        Me.GroupBox7.Controls.Add(Me.tr_5)
        Me.GroupBox7.Controls.Add(Me.tr_2)
        Me.GroupBox7.Controls.Add(Me.tr_4)
        Me.GroupBox7.Controls.Add(Me.tr_3)
        Me.GroupBox7.Controls.Add(Me.tr_1)
        Me.GroupBox7.Controls.Add(Me.Label50)
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.Label47)
        Me.GroupBox7.Controls.Add(Me.Label48)
        Me.GroupBox7.Location = New System.Drawing.Point(10, 14)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(401, 157)
        Me.GroupBox7.TabIndex = 316
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Crear Tarjeta de Saldo"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ForeColor = System.Drawing.Color.DimGray
        Me.Label65.Location = New System.Drawing.Point(26, 102)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(79, 13)
        Me.Label65.TabIndex = 298
        Me.Label65.Text = "Digitos internos"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(151, 123)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(141, 23)
        Me.Button7.TabIndex = 296
        Me.Button7.Text = "Establecer"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(220, 37)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(131, 13)
        Me.Label51.TabIndex = 293
        Me.Label51.Text = " 4 digitos del 0000 al 9999"
        '
        'tr_5
        '
        Me.tr_5.AutoSize = True
        Me.tr_5.ForeColor = System.Drawing.Color.DimGray
        Me.tr_5.Location = New System.Drawing.Point(153, 102)
        Me.tr_5.Name = "tr_5"
        Me.tr_5.Size = New System.Drawing.Size(139, 13)
        Me.tr_5.TabIndex = 297
        Me.tr_5.Text = "FFFFFFFFFFFFFFFFFFFFFF"
        '
        'tr_2
        '
        Me.tr_2.Location = New System.Drawing.Point(151, 34)
        Me.tr_2.MaxLength = 4
        Me.tr_2.Name = "tr_2"
        Me.tr_2.Size = New System.Drawing.Size(38, 20)
        Me.tr_2.TabIndex = 286
        Me.tr_2.Text = "0000"
        '
        'tr_4
        '
        Me.tr_4.AutoSize = True
        Me.tr_4.ForeColor = System.Drawing.Color.DimGray
        Me.tr_4.Location = New System.Drawing.Point(153, 81)
        Me.tr_4.Name = "tr_4"
        Me.tr_4.Size = New System.Drawing.Size(14, 13)
        Me.tr_4.TabIndex = 292
        Me.tr_4.Text = "C"
        '
        'tr_3
        '
        Me.tr_3.Location = New System.Drawing.Point(151, 58)
        Me.tr_3.MaxLength = 3
        Me.tr_3.Name = "tr_3"
        Me.tr_3.Size = New System.Drawing.Size(38, 20)
        Me.tr_3.TabIndex = 287
        Me.tr_3.Text = "000"
        '
        'tr_1
        '
        Me.tr_1.AutoSize = True
        Me.tr_1.ForeColor = System.Drawing.Color.DimGray
        Me.tr_1.Location = New System.Drawing.Point(148, 15)
        Me.tr_1.Name = "tr_1"
        Me.tr_1.Size = New System.Drawing.Size(19, 13)
        Me.tr_1.TabIndex = 290
        Me.tr_1.Text = "12"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(220, 61)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(119, 13)
        Me.Label50.TabIndex = 294
        Me.Label50.Text = " 3 digitos del 000 al 999"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.DimGray
        Me.Label46.Location = New System.Drawing.Point(26, 82)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(93, 13)
        Me.Label46.TabIndex = 295
        Me.Label46.Text = "Checksum Control"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.DimGray
        Me.Label49.Location = New System.Drawing.Point(26, 19)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(28, 13)
        Me.Label49.TabIndex = 288
        Me.Label49.Text = "Tipo"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(26, 37)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(83, 13)
        Me.Label47.TabIndex = 289
        Me.Label47.Text = "Cod. Instalacion"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(26, 59)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(58, 13)
        Me.Label48.TabIndex = 291
        Me.Label48.Text = "Nº Usuario"
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(314, 327)
        Me.TextBox1.MaxLength = 32
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(209, 20)
        Me.TextBox1.TabIndex = 315
        Me.TextBox1.Text = "00000000000000000000000000000000"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox1.Visible = False
        '
        's2
        '
        Me.s2.AcceptsReturn = True
        Me.s2.BackColor = System.Drawing.SystemColors.Window
        Me.s2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.s2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.s2.Location = New System.Drawing.Point(334, 297)
        Me.s2.MaxLength = 32
        Me.s2.Name = "s2"
        Me.s2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.s2.Size = New System.Drawing.Size(209, 20)
        Me.s2.TabIndex = 314
        Me.s2.Text = "00000000000000000000000000000000"
        Me.s2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.s2.Visible = False
        '
        's1
        '
        Me.s1.AcceptsReturn = True
        Me.s1.BackColor = System.Drawing.SystemColors.Window
        Me.s1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.s1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.s1.Location = New System.Drawing.Point(331, 270)
        Me.s1.MaxLength = 32
        Me.s1.Name = "s1"
        Me.s1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.s1.Size = New System.Drawing.Size(209, 20)
        Me.s1.TabIndex = 313
        Me.s1.Text = "00000000000000000000000000000000"
        Me.s1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.s1.Visible = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(961, 510)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(141, 23)
        Me.Button9.TabIndex = 305
        Me.Button9.Text = "Establecer"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'n_saldo
        '
        Me.n_saldo.AcceptsReturn = True
        Me.n_saldo.BackColor = System.Drawing.SystemColors.Window
        Me.n_saldo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.n_saldo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.n_saldo.Location = New System.Drawing.Point(878, 387)
        Me.n_saldo.MaxLength = 32
        Me.n_saldo.Name = "n_saldo"
        Me.n_saldo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.n_saldo.Size = New System.Drawing.Size(209, 20)
        Me.n_saldo.TabIndex = 303
        Me.n_saldo.Text = "00000000000000000000000000000000"
        Me.n_saldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(1120, 589)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 338
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Salir
        '
        Me.Salir.BackColor = System.Drawing.Color.Gainsboro
        Me.Salir.Cursor = System.Windows.Forms.Cursors.Default
        Me.Salir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Salir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Salir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Salir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Salir.Location = New System.Drawing.Point(661, 565)
        Me.Salir.Name = "Salir"
        Me.Salir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Salir.Size = New System.Drawing.Size(139, 36)
        Me.Salir.TabIndex = 341
        Me.Salir.Text = "Salir"
        Me.Salir.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(12, 595)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(131, 17)
        Me.CheckBox1.TabIndex = 340
        Me.CheckBox1.Text = "Ver listado de eventos"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'cmdActivate0
        '
        Me.cmdActivate0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivate0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivate0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivate0.Location = New System.Drawing.Point(142, 24)
        Me.cmdActivate0.Name = "cmdActivate0"
        Me.cmdActivate0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivate0.Size = New System.Drawing.Size(111, 25)
        Me.cmdActivate0.TabIndex = 195
        Me.cmdActivate0.Text = "Led verde"
        Me.cmdActivate0.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.cSelKeyNum01)
        Me.GroupBox3.Controls.Add(Me.cSelKeyType01)
        Me.GroupBox3.Controls.Add(Me.cSelSector01)
        Me.GroupBox3.Controls.Add(Me.chkLogin01)
        Me.GroupBox3.Controls.Add(Me.cLabel_15)
        Me.GroupBox3.Controls.Add(Me.cLabel_16)
        Me.GroupBox3.Controls.Add(Me.cLabel_17)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(5, 28)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(301, 71)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        '
        'cSelKeyNum01
        '
        Me.cSelKeyNum01.BackColor = System.Drawing.SystemColors.Window
        Me.cSelKeyNum01.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelKeyNum01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelKeyNum01.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelKeyNum01.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cSelKeyNum01.Location = New System.Drawing.Point(143, 38)
        Me.cSelKeyNum01.Name = "cSelKeyNum01"
        Me.cSelKeyNum01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelKeyNum01.Size = New System.Drawing.Size(64, 21)
        Me.cSelKeyNum01.TabIndex = 37
        '
        'cSelKeyType01
        '
        Me.cSelKeyType01.BackColor = System.Drawing.SystemColors.Window
        Me.cSelKeyType01.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelKeyType01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelKeyType01.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelKeyType01.Items.AddRange(New Object() {"Key A", "Key B"})
        Me.cSelKeyType01.Location = New System.Drawing.Point(220, 38)
        Me.cSelKeyType01.Name = "cSelKeyType01"
        Me.cSelKeyType01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelKeyType01.Size = New System.Drawing.Size(64, 21)
        Me.cSelKeyType01.TabIndex = 36
        '
        'cSelSector01
        '
        Me.cSelSector01.BackColor = System.Drawing.SystemColors.Window
        Me.cSelSector01.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelSector01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelSector01.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelSector01.Items.AddRange(New Object() {"Sector 0", "Sector 1", "Sector 2", "Sector 3", "Sector 4", "Sector 5", "Sector 6", "Sector 7", "Sector 8", "Sector 9", "Sector 10", "Sector 11", "Sector 12", "Sector 13", "Sector 14", "Sector 15", "Sector 16", "Sector 17", "Sector 18", "Sector 19", "Sector 20", "Sector 21", "Sector 22", "Sector 23", "Sector 24", "Sector 25", "Sector 26", "Sector 27", "Sector 28", "Sector 29", "Sector 30", "Sector 31", "Sector 32", "Sector 33", "Sector 34", "Sector 35", "Sector 36", "Sector 37", "Sector 38", "Sector 39"})
        Me.cSelSector01.Location = New System.Drawing.Point(16, 38)
        Me.cSelSector01.Name = "cSelSector01"
        Me.cSelSector01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelSector01.Size = New System.Drawing.Size(114, 21)
        Me.cSelSector01.TabIndex = 35
        '
        'chkLogin01
        '
        Me.chkLogin01.BackColor = System.Drawing.SystemColors.Control
        Me.chkLogin01.Checked = True
        Me.chkLogin01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLogin01.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLogin01.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLogin01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLogin01.Location = New System.Drawing.Point(8, -4)
        Me.chkLogin01.Name = "chkLogin01"
        Me.chkLogin01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLogin01.Size = New System.Drawing.Size(73, 25)
        Me.chkLogin01.TabIndex = 5
        Me.chkLogin01.Text = "Login"
        Me.chkLogin01.UseVisualStyleBackColor = False
        '
        'cLabel_15
        '
        Me.cLabel_15.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cLabel_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_15.Location = New System.Drawing.Point(16, 18)
        Me.cLabel_15.Name = "cLabel_15"
        Me.cLabel_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_15.Size = New System.Drawing.Size(114, 17)
        Me.cLabel_15.TabIndex = 34
        Me.cLabel_15.Text = "Sector realizar login"
        Me.cLabel_15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cLabel_16
        '
        Me.cLabel_16.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cLabel_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_16.Location = New System.Drawing.Point(146, 18)
        Me.cLabel_16.Name = "cLabel_16"
        Me.cLabel_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_16.Size = New System.Drawing.Size(54, 17)
        Me.cLabel_16.TabIndex = 33
        Me.cLabel_16.Text = "Key Num"
        Me.cLabel_16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cLabel_17
        '
        Me.cLabel_17.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cLabel_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_17.Location = New System.Drawing.Point(220, 18)
        Me.cLabel_17.Name = "cLabel_17"
        Me.cLabel_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_17.Size = New System.Drawing.Size(64, 17)
        Me.cLabel_17.TabIndex = 32
        Me.cLabel_17.Text = "Key type"
        Me.cLabel_17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cInfoKSP
        '
        Me.cInfoKSP.AutoSize = True
        Me.cInfoKSP.Location = New System.Drawing.Point(8, 93)
        Me.cInfoKSP.Name = "cInfoKSP"
        Me.cInfoKSP.Size = New System.Drawing.Size(46, 13)
        Me.cInfoKSP.TabIndex = 216
        Me.cInfoKSP.Text = "InfoKSP"
        '
        'pKSP
        '
        Me.pKSP.BackColor = System.Drawing.SystemColors.Control
        Me.pKSP.Controls.Add(Me.cInfoKSP)
        Me.pKSP.Controls.Add(Me.sKSPLocPort)
        Me.pKSP.Controls.Add(Me.txtKSPNodeId)
        Me.pKSP.Controls.Add(Me.cmdOpenKSP)
        Me.pKSP.Controls.Add(Me.txtKSPAppId)
        Me.pKSP.Controls.Add(Me.cmdCloseKSP)
        Me.pKSP.Controls.Add(Me.txtKSPAddr)
        Me.pKSP.Controls.Add(Me.cLabel_07)
        Me.pKSP.Controls.Add(Me.cLabel_06)
        Me.pKSP.Controls.Add(Me.cLabel_04)
        Me.pKSP.Controls.Add(Me.cLabel_05)
        Me.pKSP.Location = New System.Drawing.Point(4, 22)
        Me.pKSP.Name = "pKSP"
        Me.pKSP.Padding = New System.Windows.Forms.Padding(3)
        Me.pKSP.Size = New System.Drawing.Size(335, 129)
        Me.pKSP.TabIndex = 3
        Me.pKSP.Text = "KSP"
        '
        'sKSPLocPort
        '
        Me.sKSPLocPort.AcceptsReturn = True
        Me.sKSPLocPort.BackColor = System.Drawing.SystemColors.Window
        Me.sKSPLocPort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sKSPLocPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sKSPLocPort.Location = New System.Drawing.Point(148, 39)
        Me.sKSPLocPort.MaxLength = 0
        Me.sKSPLocPort.Name = "sKSPLocPort"
        Me.sKSPLocPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sKSPLocPort.Size = New System.Drawing.Size(41, 20)
        Me.sKSPLocPort.TabIndex = 2
        Me.sKSPLocPort.Text = "6001"
        Me.sKSPLocPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKSPNodeId
        '
        Me.txtKSPNodeId.AcceptsReturn = True
        Me.txtKSPNodeId.BackColor = System.Drawing.SystemColors.Window
        Me.txtKSPNodeId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKSPNodeId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKSPNodeId.Location = New System.Drawing.Point(163, 65)
        Me.txtKSPNodeId.MaxLength = 0
        Me.txtKSPNodeId.Name = "txtKSPNodeId"
        Me.txtKSPNodeId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKSPNodeId.Size = New System.Drawing.Size(25, 20)
        Me.txtKSPNodeId.TabIndex = 4
        Me.txtKSPNodeId.Text = "1"
        Me.txtKSPNodeId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdOpenKSP
        '
        Me.cmdOpenKSP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenKSP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenKSP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenKSP.Location = New System.Drawing.Point(199, 13)
        Me.cmdOpenKSP.Name = "cmdOpenKSP"
        Me.cmdOpenKSP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenKSP.Size = New System.Drawing.Size(111, 40)
        Me.cmdOpenKSP.TabIndex = 5
        Me.cmdOpenKSP.Text = "Abrir KSP"
        Me.cmdOpenKSP.UseVisualStyleBackColor = False
        '
        'txtKSPAppId
        '
        Me.txtKSPAppId.AcceptsReturn = True
        Me.txtKSPAppId.BackColor = System.Drawing.SystemColors.Window
        Me.txtKSPAppId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKSPAppId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKSPAppId.Location = New System.Drawing.Point(64, 65)
        Me.txtKSPAppId.MaxLength = 0
        Me.txtKSPAppId.Name = "txtKSPAppId"
        Me.txtKSPAppId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKSPAppId.Size = New System.Drawing.Size(25, 20)
        Me.txtKSPAppId.TabIndex = 3
        Me.txtKSPAppId.Text = "14"
        Me.txtKSPAppId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdCloseKSP
        '
        Me.cmdCloseKSP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCloseKSP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCloseKSP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCloseKSP.Location = New System.Drawing.Point(199, 59)
        Me.cmdCloseKSP.Name = "cmdCloseKSP"
        Me.cmdCloseKSP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCloseKSP.Size = New System.Drawing.Size(111, 40)
        Me.cmdCloseKSP.TabIndex = 6
        Me.cmdCloseKSP.Text = "Encerrar KSP"
        Me.cmdCloseKSP.UseVisualStyleBackColor = False
        '
        'txtKSPAddr
        '
        Me.txtKSPAddr.AcceptsReturn = True
        Me.txtKSPAddr.BackColor = System.Drawing.SystemColors.Window
        Me.txtKSPAddr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKSPAddr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKSPAddr.Location = New System.Drawing.Point(86, 15)
        Me.txtKSPAddr.MaxLength = 15
        Me.txtKSPAddr.Name = "txtKSPAddr"
        Me.txtKSPAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub
End Class
