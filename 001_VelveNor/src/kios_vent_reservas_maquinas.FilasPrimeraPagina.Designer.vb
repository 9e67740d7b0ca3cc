Partial Class kios_vent_reservas_maquinas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'tr6
        '
        Me.tr6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr6.Location = New System.Drawing.Point(152, 62)
        Me.tr6.Name = "tr6"
        Me.tr6.Size = New System.Drawing.Size(15, 20)
        Me.tr6.TabIndex = 8
        Me.tr6.Text = "-"
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 62)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(113, 16)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "Tiempo Reserva:"
        '
        'nm6
        '
        Me.nm6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm6.AutoSize = True
        Me.nm6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm6.Location = New System.Drawing.Point(37, 22)
        Me.nm6.Name = "nm6"
        Me.nm6.Size = New System.Drawing.Size(15, 20)
        Me.nm6.TabIndex = 6
        Me.nm6.Text = "-"
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(3, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 16)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "Nº"
        '
        'dm6
        '
        Me.dm6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm6.AutoSize = True
        Me.dm6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm6.Location = New System.Drawing.Point(67, 22)
        Me.dm6.Name = "dm6"
        Me.dm6.Size = New System.Drawing.Size(77, 20)
        Me.dm6.TabIndex = 4
        Me.dm6.Text = "Maquina"
        '
        'tm6
        '
        Me.tm6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm6.AutoSize = True
        Me.tm6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm6.Location = New System.Drawing.Point(195, 2)
        Me.tm6.Name = "tm6"
        Me.tm6.Size = New System.Drawing.Size(110, 16)
        Me.tm6.TabIndex = 3
        Me.tm6.Text = "Tipo de Maquina"
        '
        'u6
        '
        Me.u6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u6.AutoSize = True
        Me.u6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u6.Location = New System.Drawing.Point(3, 42)
        Me.u6.Name = "u6"
        Me.u6.Size = New System.Drawing.Size(71, 20)
        Me.u6.TabIndex = 2
        Me.u6.Text = "Usuario"
        '
        'f6
        '
        Me.f6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f6.AutoSize = True
        Me.f6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f6.Location = New System.Drawing.Point(3, 2)
        Me.f6.Name = "f6"
        Me.f6.Size = New System.Drawing.Size(72, 16)
        Me.f6.TabIndex = 1
        Me.f6.Text = "01/01/2012"
        '
        't6
        '
        Me.t6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t6.AutoSize = True
        Me.t6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t6.Location = New System.Drawing.Point(110, 2)
        Me.t6.Name = "t6"
        Me.t6.Size = New System.Drawing.Size(79, 20)
        Me.t6.TabIndex = 0
        Me.t6.Text = "00:00:00"
        '
        'r5
        '
        Me.r5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r5.BackColor = System.Drawing.Color.Transparent
        Me.r5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r5.Controls.Add(Me.nusu5)
        Me.r5.Controls.Add(Me.Label11)
        Me.r5.Controls.Add(Me.idm5)
        Me.r5.Controls.Add(Me.idtm5)
        Me.r5.Controls.Add(Me.tr5)
        Me.r5.Controls.Add(Me.Label46)
        Me.r5.Controls.Add(Me.nm5)
        Me.r5.Controls.Add(Me.Label48)
        Me.r5.Controls.Add(Me.dm5)
        Me.r5.Controls.Add(Me.tm5)
        Me.r5.Controls.Add(Me.u5)
        Me.r5.Controls.Add(Me.f5)
        Me.r5.Controls.Add(Me.t5)
        Me.r5.Location = New System.Drawing.Point(5, 195)
        Me.r5.Name = "r5"
        Me.r5.Size = New System.Drawing.Size(501, 90)
        Me.r5.TabIndex = 12
        Me.r5.Visible = False
        '
        'nusu5
        '
        Me.nusu5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu5.AutoSize = True
        Me.nusu5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu5.Location = New System.Drawing.Point(378, 62)
        Me.nusu5.Name = "nusu5"
        Me.nusu5.Size = New System.Drawing.Size(15, 20)
        Me.nusu5.TabIndex = 14
        Me.nusu5.Text = "-"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(262, 62)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 16)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Nº Usuarios :"
        '
        'idm5
        '
        Me.idm5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm5.AutoSize = True
        Me.idm5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm5.Location = New System.Drawing.Point(467, 53)
        Me.idm5.Name = "idm5"
        Me.idm5.Size = New System.Drawing.Size(15, 20)
        Me.idm5.TabIndex = 12
        Me.idm5.Text = "-"
        Me.idm5.Visible = False
        '
        'idtm5
        '
        Me.idtm5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm5.AutoSize = True
        Me.idtm5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm5.Location = New System.Drawing.Point(467, 31)
        Me.idtm5.Name = "idtm5"
        Me.idtm5.Size = New System.Drawing.Size(15, 20)
        Me.idtm5.TabIndex = 11
        Me.idtm5.Text = "-"
        Me.idtm5.Visible = False
        '
        'tr5
        '
        Me.tr5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr5.AutoSize = True
        Me.tr5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr5.Location = New System.Drawing.Point(152, 62)
        Me.tr5.Name = "tr5"
        Me.tr5.Size = New System.Drawing.Size(15, 20)
        Me.tr5.TabIndex = 8
        Me.tr5.Text = "-"
        '
        'Label46
        '
        Me.Label46.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(3, 62)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(113, 16)
        Me.Label46.TabIndex = 7
        Me.Label46.Text = "Tiempo Reserva:"
        '
        'nm5
        '
        Me.nm5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm5.AutoSize = True
        Me.nm5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm5.Location = New System.Drawing.Point(37, 22)
        Me.nm5.Name = "nm5"
        Me.nm5.Size = New System.Drawing.Size(15, 20)
        Me.nm5.TabIndex = 6
        Me.nm5.Text = "-"
        '
        'Label48
        '
        Me.Label48.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(3, 22)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(23, 16)
        Me.Label48.TabIndex = 5
        Me.Label48.Text = "Nº"
        '
        'dm5
        '
        Me.dm5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm5.AutoSize = True
        Me.dm5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm5.Location = New System.Drawing.Point(67, 22)
        Me.dm5.Name = "dm5"
        Me.dm5.Size = New System.Drawing.Size(77, 20)
        Me.dm5.TabIndex = 4
        Me.dm5.Text = "Maquina"
        '
        'tm5
        '
        Me.tm5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm5.AutoSize = True
        Me.tm5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm5.Location = New System.Drawing.Point(195, 2)
        Me.tm5.Name = "tm5"
        Me.tm5.Size = New System.Drawing.Size(110, 16)
        Me.tm5.TabIndex = 3
        Me.tm5.Text = "Tipo de Maquina"
        '
        'u5
        '
        Me.u5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u5.AutoSize = True
        Me.u5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u5.Location = New System.Drawing.Point(3, 42)
        Me.u5.Name = "u5"
        Me.u5.Size = New System.Drawing.Size(71, 20)
        Me.u5.TabIndex = 2
        Me.u5.Text = "Usuario"
        '
        'f5
        '
        Me.f5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f5.AutoSize = True
        Me.f5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f5.Location = New System.Drawing.Point(3, 2)
        Me.f5.Name = "f5"
        Me.f5.Size = New System.Drawing.Size(72, 16)
        Me.f5.TabIndex = 1
        Me.f5.Text = "01/01/2012"
        '
        't5
        '
        Me.t5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t5.AutoSize = True
        Me.t5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t5.Location = New System.Drawing.Point(110, 2)
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(79, 20)
        Me.t5.TabIndex = 0
        Me.t5.Text = "00:00:00"
        '
        'r8
        '
        Me.r8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r8.BackColor = System.Drawing.Color.Transparent
        Me.r8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r8.Controls.Add(Me.nusu8)
        Me.r8.Controls.Add(Me.Label18)
        Me.r8.Controls.Add(Me.idm8)
        Me.r8.Controls.Add(Me.idtm8)
        Me.r8.Controls.Add(Me.tr8)
        Me.r8.Controls.Add(Me.Label55)
        Me.r8.Controls.Add(Me.nm8)
        Me.r8.Controls.Add(Me.Label57)
        Me.r8.Controls.Add(Me.dm8)
        Me.r8.Controls.Add(Me.tm8)
        Me.r8.Controls.Add(Me.u8)
        Me.r8.Controls.Add(Me.f8)
        Me.r8.Controls.Add(Me.t8)
        Me.r8.Location = New System.Drawing.Point(513, 291)
        Me.r8.Name = "r8"
        Me.r8.Size = New System.Drawing.Size(501, 90)
        Me.r8.TabIndex = 15
        Me.r8.Visible = False
        '
        'nusu8
        '
        Me.nusu8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu8.AutoSize = True
        Me.nusu8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu8.Location = New System.Drawing.Point(387, 62)
        Me.nusu8.Name = "nusu8"
        Me.nusu8.Size = New System.Drawing.Size(15, 20)
        Me.nusu8.TabIndex = 14
        Me.nusu8.Text = "-"
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(271, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 16)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Nº Usuarios :"
        '
        'idm8
        '
        Me.idm8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm8.AutoSize = True
        Me.idm8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm8.Location = New System.Drawing.Point(447, 42)
        Me.idm8.Name = "idm8"
        Me.idm8.Size = New System.Drawing.Size(15, 20)
        Me.idm8.TabIndex = 12
        Me.idm8.Text = "-"
        Me.idm8.Visible = False
        '
        'idtm8
        '
        Me.idtm8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm8.AutoSize = True
        Me.idtm8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm8.Location = New System.Drawing.Point(447, 20)
        Me.idtm8.Name = "idtm8"
        Me.idtm8.Size = New System.Drawing.Size(15, 20)
        Me.idtm8.TabIndex = 11
        Me.idtm8.Text = "-"
        Me.idtm8.Visible = False
        '
        'tr8
        '
        Me.tr8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr8.AutoSize = True
        Me.tr8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr8.Location = New System.Drawing.Point(152, 62)
        Me.tr8.Name = "tr8"
        Me.tr8.Size = New System.Drawing.Size(15, 20)
        Me.tr8.TabIndex = 8
        Me.tr8.Text = "-"
        '
        'Label55
        '
        Me.Label55.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(3, 62)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(113, 16)
        Me.Label55.TabIndex = 7
        Me.Label55.Text = "Tiempo Reserva:"
        '
        'nm8
        '
        Me.nm8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm8.AutoSize = True
        Me.nm8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm8.Location = New System.Drawing.Point(37, 22)
        Me.nm8.Name = "nm8"
        Me.nm8.Size = New System.Drawing.Size(15, 20)
        Me.nm8.TabIndex = 6
        Me.nm8.Text = "-"
        '
        'Label57
        '
        Me.Label57.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(3, 22)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(23, 16)
        Me.Label57.TabIndex = 5
        Me.Label57.Text = "Nº"
        '
        'dm8
        '
        Me.dm8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm8.AutoSize = True
        Me.dm8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm8.Location = New System.Drawing.Point(67, 22)
        Me.dm8.Name = "dm8"
        Me.dm8.Size = New System.Drawing.Size(77, 20)
        Me.dm8.TabIndex = 4
        Me.dm8.Text = "Maquina"
        '
        'tm8
        '
        Me.tm8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm8.AutoSize = True
        Me.tm8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm8.Location = New System.Drawing.Point(195, 2)
        Me.tm8.Name = "tm8"
        Me.tm8.Size = New System.Drawing.Size(110, 16)
        Me.tm8.TabIndex = 3
        Me.tm8.Text = "Tipo de Maquina"
        '
        'u8
        '
        Me.u8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u8.AutoSize = True
        Me.u8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u8.Location = New System.Drawing.Point(3, 42)
        Me.u8.Name = "u8"
        Me.u8.Size = New System.Drawing.Size(71, 20)
        Me.u8.TabIndex = 2
        Me.u8.Text = "Usuario"
        '
        'f8
        '
        Me.f8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f8.AutoSize = True
        Me.f8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f8.Location = New System.Drawing.Point(3, 2)
        Me.f8.Name = "f8"
        Me.f8.Size = New System.Drawing.Size(72, 16)
        Me.f8.TabIndex = 1
        Me.f8.Text = "01/01/2012"
        '
        't8
        '
        Me.t8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t8.AutoSize = True
        Me.t8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t8.Location = New System.Drawing.Point(110, 2)
        Me.t8.Name = "t8"
        Me.t8.Size = New System.Drawing.Size(79, 20)
        Me.t8.TabIndex = 0
        Me.t8.Text = "00:00:00"
        '
        'r7
        '
        Me.r7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r7.BackColor = System.Drawing.Color.Transparent
        Me.r7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r7.Controls.Add(Me.nusu7)
        Me.r7.Controls.Add(Me.Label16)
        Me.r7.Controls.Add(Me.idm7)
        Me.r7.Controls.Add(Me.idtm7)
        Me.r7.Controls.Add(Me.tr7)
        Me.r7.Controls.Add(Me.Label64)
        Me.r7.Controls.Add(Me.nm7)
        Me.r7.Controls.Add(Me.Label66)
        Me.r7.Controls.Add(Me.dm7)
        Me.r7.Controls.Add(Me.tm7)
        Me.r7.Controls.Add(Me.u7)
        Me.r7.Controls.Add(Me.f7)
        Me.r7.Controls.Add(Me.t7)
        Me.r7.Location = New System.Drawing.Point(5, 291)
        Me.r7.Name = "r7"
        Me.r7.Size = New System.Drawing.Size(501, 90)
        Me.r7.TabIndex = 14
        Me.r7.Visible = False
        '
        'nusu7
        '
        Me.nusu7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu7.AutoSize = True
        Me.nusu7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu7.Location = New System.Drawing.Point(378, 62)
        Me.nusu7.Name = "nusu7"
        Me.nusu7.Size = New System.Drawing.Size(15, 20)
        Me.nusu7.TabIndex = 14
        Me.nusu7.Text = "-"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(262, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(86, 16)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Nº Usuarios :"
        '
        'idm7
        '
        Me.idm7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm7.AutoSize = True
        Me.idm7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm7.Location = New System.Drawing.Point(457, 42)
        Me.idm7.Name = "idm7"
        Me.idm7.Size = New System.Drawing.Size(15, 20)
        Me.idm7.TabIndex = 12
        Me.idm7.Text = "-"
        Me.idm7.Visible = False
        '
        'idtm7
        '
        Me.idtm7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm7.AutoSize = True
        Me.idtm7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm7.Location = New System.Drawing.Point(457, 20)
        Me.idtm7.Name = "idtm7"
        Me.idtm7.Size = New System.Drawing.Size(15, 20)
        Me.idtm7.TabIndex = 11
        Me.idtm7.Text = "-"
        Me.idtm7.Visible = False
        '
        'tr7
        '
        Me.tr7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr7.AutoSize = True
        Me.tr7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr7.Location = New System.Drawing.Point(152, 62)
        Me.tr7.Name = "tr7"
        Me.tr7.Size = New System.Drawing.Size(15, 20)
        Me.tr7.TabIndex = 8
        Me.tr7.Text = "-"
        '
        'Label64
        '
        Me.Label64.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(3, 62)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(113, 16)
        Me.Label64.TabIndex = 7
        Me.Label64.Text = "Tiempo Reserva:"
        '
        'nm7
        '
        Me.nm7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm7.AutoSize = True
        Me.nm7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm7.Location = New System.Drawing.Point(37, 22)
        Me.nm7.Name = "nm7"
        Me.nm7.Size = New System.Drawing.Size(15, 20)
        Me.nm7.TabIndex = 6
        Me.nm7.Text = "-"
        '
        'Label66
        '
        Me.Label66.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(3, 22)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(23, 16)
        Me.Label66.TabIndex = 5
        Me.Label66.Text = "Nº"
        '
        'dm7
        '
        Me.dm7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm7.AutoSize = True
        Me.dm7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm7.Location = New System.Drawing.Point(67, 22)
        Me.dm7.Name = "dm7"
        Me.dm7.Size = New System.Drawing.Size(77, 20)
        Me.dm7.TabIndex = 4
        Me.dm7.Text = "Maquina"
        '
        'tm7
        '
        Me.tm7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm7.AutoSize = True
        Me.tm7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm7.Location = New System.Drawing.Point(195, 2)
        Me.tm7.Name = "tm7"
        Me.tm7.Size = New System.Drawing.Size(110, 16)
        Me.tm7.TabIndex = 3
        Me.tm7.Text = "Tipo de Maquina"
        '
        'u7
        '
        Me.u7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u7.AutoSize = True
        Me.u7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u7.Location = New System.Drawing.Point(3, 42)
        Me.u7.Name = "u7"
        Me.u7.Size = New System.Drawing.Size(71, 20)
        Me.u7.TabIndex = 2
        Me.u7.Text = "Usuario"
        '
        'f7
        '
        Me.f7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f7.AutoSize = True
        Me.f7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f7.Location = New System.Drawing.Point(3, 2)
        Me.f7.Name = "f7"
        Me.f7.Size = New System.Drawing.Size(72, 16)
        Me.f7.TabIndex = 1
        Me.f7.Text = "01/01/2012"
        '
        't7
        '
        Me.t7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t7.AutoSize = True
        Me.t7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t7.Location = New System.Drawing.Point(110, 2)
        Me.t7.Name = "t7"
        Me.t7.Size = New System.Drawing.Size(79, 20)
        Me.t7.TabIndex = 0
        Me.t7.Text = "00:00:00"
        '
        'r14
        '
        Me.r14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r14.BackColor = System.Drawing.Color.Transparent
        Me.r14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r14.Controls.Add(Me.nusu14)
        Me.r14.Controls.Add(Me.Label36)
        Me.r14.Controls.Add(Me.idm14)
        Me.r14.Controls.Add(Me.idtm14)
        Me.r14.Controls.Add(Me.tr14)
        Me.r14.Controls.Add(Me.Label73)
        Me.r14.Controls.Add(Me.nm14)
        Me.r14.Controls.Add(Me.Label75)
        Me.r14.Controls.Add(Me.dm14)
        Me.r14.Controls.Add(Me.tm14)
        Me.r14.Controls.Add(Me.u14)
        Me.r14.Controls.Add(Me.f14)
        Me.r14.Controls.Add(Me.t14)
        Me.r14.Location = New System.Drawing.Point(513, 579)
        Me.r14.Name = "r14"
        Me.r14.Size = New System.Drawing.Size(501, 90)
        Me.r14.TabIndex = 21
        Me.r14.Visible = False
        '
        'nusu14
        '
        Me.nusu14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu14.AutoSize = True
        Me.nusu14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu14.Location = New System.Drawing.Point(387, 62)
        Me.nusu14.Name = "nusu14"
        Me.nusu14.Size = New System.Drawing.Size(15, 20)
        Me.nusu14.TabIndex = 14
        Me.nusu14.Text = "-"
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(271, 62)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(86, 16)
        Me.Label36.TabIndex = 13
        Me.Label36.Text = "Nº Usuarios :"
        '
        'idm14
        '
        Me.idm14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm14.AutoSize = True
        Me.idm14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm14.Location = New System.Drawing.Point(447, 42)
        Me.idm14.Name = "idm14"
        Me.idm14.Size = New System.Drawing.Size(15, 20)
        Me.idm14.TabIndex = 12
        Me.idm14.Text = "-"
        Me.idm14.Visible = False
        '
        'idtm14
        '
        Me.idtm14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm14.AutoSize = True
        Me.idtm14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm14.Location = New System.Drawing.Point(447, 20)
        Me.idtm14.Name = "idtm14"
        Me.idtm14.Size = New System.Drawing.Size(15, 20)
        Me.idtm14.TabIndex = 11
        Me.idtm14.Text = "-"
        Me.idtm14.Visible = False
        '
        'tr14
        '
        Me.tr14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr14.AutoSize = True
        Me.tr14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr14.Location = New System.Drawing.Point(152, 62)
        Me.tr14.Name = "tr14"
        Me.tr14.Size = New System.Drawing.Size(15, 20)
        Me.tr14.TabIndex = 8
        Me.tr14.Text = "-"
        '
        'Label73
        '
        Me.Label73.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(3, 62)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(113, 16)
        Me.Label73.TabIndex = 7
        Me.Label73.Text = "Tiempo Reserva:"
        '
        'nm14
        '
        Me.nm14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm14.AutoSize = True
        Me.nm14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm14.Location = New System.Drawing.Point(37, 22)
        Me.nm14.Name = "nm14"
        Me.nm14.Size = New System.Drawing.Size(15, 20)
        Me.nm14.TabIndex = 6
        Me.nm14.Text = "-"
        '
        'Label75
        '
        Me.Label75.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(3, 22)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(23, 16)
        Me.Label75.TabIndex = 5
        Me.Label75.Text = "Nº"
        '
        'dm14
        '
        Me.dm14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm14.AutoSize = True
        Me.dm14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm14.Location = New System.Drawing.Point(67, 22)
        Me.dm14.Name = "dm14"
        Me.dm14.Size = New System.Drawing.Size(77, 20)
        Me.dm14.TabIndex = 4
        Me.dm14.Text = "Maquina"
        '
        'tm14
        '
        Me.tm14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm14.AutoSize = True
        Me.tm14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm14.Location = New System.Drawing.Point(195, 2)
        Me.tm14.Name = "tm14"
        Me.tm14.Size = New System.Drawing.Size(110, 16)
        Me.tm14.TabIndex = 3
        Me.tm14.Text = "Tipo de Maquina"
        '
        'u14
        '
        Me.u14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u14.AutoSize = True
        Me.u14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u14.Location = New System.Drawing.Point(3, 42)
        Me.u14.Name = "u14"
        Me.u14.Size = New System.Drawing.Size(71, 20)
        Me.u14.TabIndex = 2
        Me.u14.Text = "Usuario"
        '
        'f14
        '
        Me.f14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f14.AutoSize = True
        Me.f14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f14.Location = New System.Drawing.Point(3, 2)
        Me.f14.Name = "f14"
        Me.f14.Size = New System.Drawing.Size(72, 16)
        Me.f14.TabIndex = 1
        Me.f14.Text = "01/01/2012"
        '
        't14
        '
        Me.t14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t14.AutoSize = True
        Me.t14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14.Location = New System.Drawing.Point(110, 2)
        Me.t14.Name = "t14"
        Me.t14.Size = New System.Drawing.Size(79, 20)
        Me.t14.TabIndex = 0
        Me.t14.Text = "00:00:00"
        '
        'r13
        '
        Me.r13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r13.BackColor = System.Drawing.Color.Transparent
        Me.r13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r13.Controls.Add(Me.nusu13)
        Me.r13.Controls.Add(Me.Label34)
        Me.r13.Controls.Add(Me.idm13)
        Me.r13.Controls.Add(Me.idtm13)
        Me.r13.Controls.Add(Me.tr13)
        Me.r13.Controls.Add(Me.Label82)
        Me.r13.Controls.Add(Me.nm13)
        Me.r13.Controls.Add(Me.Label84)
        Me.r13.Controls.Add(Me.dm13)
        Me.r13.Controls.Add(Me.tm13)
        Me.r13.Controls.Add(Me.u13)
        Me.r13.Controls.Add(Me.f13)
        Me.r13.Controls.Add(Me.t13)
        Me.r13.Location = New System.Drawing.Point(5, 579)
        Me.r13.Name = "r13"
        Me.r13.Size = New System.Drawing.Size(501, 90)
        Me.r13.TabIndex = 20
        Me.r13.Visible = False
        '
        'nusu13
        '
        Me.nusu13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu13.AutoSize = True
        Me.nusu13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu13.Location = New System.Drawing.Point(378, 62)
        Me.nusu13.Name = "nusu13"
        Me.nusu13.Size = New System.Drawing.Size(15, 20)
        Me.nusu13.TabIndex = 14
        Me.nusu13.Text = "-"
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(262, 62)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(86, 16)
        Me.Label34.TabIndex = 13
        Me.Label34.Text = "Nº Usuarios :"
        '
        'idm13
        '
        Me.idm13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm13.AutoSize = True
        Me.idm13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm13.Location = New System.Drawing.Point(457, 42)
        Me.idm13.Name = "idm13"
        Me.idm13.Size = New System.Drawing.Size(15, 20)
        Me.idm13.TabIndex = 12
        Me.idm13.Text = "-"
        Me.idm13.Visible = False
        '
        'idtm13
        '
        Me.idtm13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm13.AutoSize = True
        Me.idtm13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm13.Location = New System.Drawing.Point(457, 20)
        Me.idtm13.Name = "idtm13"
        Me.idtm13.Size = New System.Drawing.Size(15, 20)
        Me.idtm13.TabIndex = 11
        Me.idtm13.Text = "-"
        Me.idtm13.Visible = False
        '
        'tr13
        '
        Me.tr13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr13.AutoSize = True
        Me.tr13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr13.Location = New System.Drawing.Point(152, 62)
        Me.tr13.Name = "tr13"
        Me.tr13.Size = New System.Drawing.Size(15, 20)
        Me.tr13.TabIndex = 8
        Me.tr13.Text = "-"
        '
        'Label82
        '
        Me.Label82.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(3, 62)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(113, 16)
        Me.Label82.TabIndex = 7
        Me.Label82.Text = "Tiempo Reserva:"
        '
        'nm13
        '
        Me.nm13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm13.AutoSize = True
        Me.nm13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm13.Location = New System.Drawing.Point(37, 22)
        Me.nm13.Name = "nm13"
        Me.nm13.Size = New System.Drawing.Size(15, 20)
        Me.nm13.TabIndex = 6
        Me.nm13.Text = "-"
        '
        'Label84
        '
        Me.Label84.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(3, 22)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(23, 16)
        Me.Label84.TabIndex = 5
        Me.Label84.Text = "Nº"
        '
        'dm13
        '
        Me.dm13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm13.AutoSize = True
        Me.dm13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm13.Location = New System.Drawing.Point(67, 22)
        Me.dm13.Name = "dm13"
        Me.dm13.Size = New System.Drawing.Size(77, 20)
        Me.dm13.TabIndex = 4
        Me.dm13.Text = "Maquina"
        '
        'tm13
        '
        Me.tm13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm13.AutoSize = True
        Me.tm13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm13.Location = New System.Drawing.Point(195, 2)
        Me.tm13.Name = "tm13"
        Me.tm13.Size = New System.Drawing.Size(110, 16)
        Me.tm13.TabIndex = 3
        Me.tm13.Text = "Tipo de Maquina"
        '
        'u13
        '
        Me.u13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u13.AutoSize = True
        Me.u13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u13.Location = New System.Drawing.Point(3, 42)
        Me.u13.Name = "u13"
        Me.u13.Size = New System.Drawing.Size(71, 20)
        Me.u13.TabIndex = 2
        Me.u13.Text = "Usuario"
        '
        'f13
        '
        Me.f13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f13.AutoSize = True
        Me.f13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f13.Location = New System.Drawing.Point(3, 2)
        Me.f13.Name = "f13"
        Me.f13.Size = New System.Drawing.Size(72, 16)
        Me.f13.TabIndex = 1
        Me.f13.Text = "01/01/2012"
        '
        't13
        '
        Me.t13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t13.AutoSize = True
        Me.t13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t13.Location = New System.Drawing.Point(110, 2)
        Me.t13.Name = "t13"
        Me.t13.Size = New System.Drawing.Size(79, 20)
        Me.t13.TabIndex = 0
        Me.t13.Text = "00:00:00"
        '
        'r12
        '
        Me.r12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r12.BackColor = System.Drawing.Color.Transparent
        Me.r12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r12.Controls.Add(Me.nusu12)
        Me.r12.Controls.Add(Me.Label29)
        Me.r12.Controls.Add(Me.idm12)
        Me.r12.Controls.Add(Me.idtm12)
        Me.r12.Controls.Add(Me.Label31)
        Me.r12.Controls.Add(Me.Label32)
        Me.r12.Controls.Add(Me.tr12)
        Me.r12.Controls.Add(Me.Label91)
        Me.r12.Controls.Add(Me.nm12)
        Me.r12.Controls.Add(Me.Label93)
        Me.r12.Controls.Add(Me.dm12)
        Me.r12.Controls.Add(Me.tm12)
        Me.r12.Controls.Add(Me.u12)
        Me.r12.Controls.Add(Me.f12)
        Me.r12.Controls.Add(Me.t12)
        Me.r12.Location = New System.Drawing.Point(513, 483)
        Me.r12.Name = "r12"
        Me.r12.Size = New System.Drawing.Size(501, 90)
        Me.r12.TabIndex = 19
        Me.r12.Visible = False
        '
        'nusu12
        '
        Me.nusu12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu12.AutoSize = True
        Me.nusu12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu12.Location = New System.Drawing.Point(387, 62)
        Me.nusu12.Name = "nusu12"
        Me.nusu12.Size = New System.Drawing.Size(15, 20)
        Me.nusu12.TabIndex = 16
        Me.nusu12.Text = "-"
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(271, 62)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(86, 16)
        Me.Label29.TabIndex = 15
        Me.Label29.Text = "Nº Usuarios :"
        '
        'idm12
        '
        Me.idm12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm12.AutoSize = True
        Me.idm12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm12.Location = New System.Drawing.Point(460, 42)
        Me.idm12.Name = "idm12"
        Me.idm12.Size = New System.Drawing.Size(15, 20)
        Me.idm12.TabIndex = 14
        Me.idm12.Text = "-"
        Me.idm12.Visible = False
        '
        'idtm12
        '
        Me.idtm12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm12.AutoSize = True
        Me.idtm12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm12.Location = New System.Drawing.Point(460, 20)
        Me.idtm12.Name = "idtm12"
        Me.idtm12.Size = New System.Drawing.Size(15, 20)
        Me.idtm12.TabIndex = 13
        Me.idtm12.Text = "-"
        Me.idtm12.Visible = False
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(876, 118)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(15, 20)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "-"
        Me.Label31.Visible = False
        '
        'Label32
        '
        Me.Label32.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(876, 96)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(15, 20)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "-"
        Me.Label32.Visible = False
        '
        'tr12
        '
        Me.tr12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr12.AutoSize = True
        Me.tr12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr12.Location = New System.Drawing.Point(152, 62)
        Me.tr12.Name = "tr12"
        Me.tr12.Size = New System.Drawing.Size(15, 20)
        Me.tr12.TabIndex = 8
        Me.tr12.Text = "-"
        '
        'Label91
        '
        Me.Label91.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(3, 62)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(113, 16)
        Me.Label91.TabIndex = 7
        Me.Label91.Text = "Tiempo Reserva:"
        '
        'nm12
        '
        Me.nm12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm12.AutoSize = True
        Me.nm12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm12.Location = New System.Drawing.Point(37, 22)
        Me.nm12.Name = "nm12"
        Me.nm12.Size = New System.Drawing.Size(15, 20)
        Me.nm12.TabIndex = 6
        Me.nm12.Text = "-"
        '
        'Label93
        '
        Me.Label93.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(3, 22)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(23, 16)
        Me.Label93.TabIndex = 5
        Me.Label93.Text = "Nº"
        '
        'dm12
        '
        Me.dm12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm12.AutoSize = True
        Me.dm12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm12.Location = New System.Drawing.Point(67, 22)
        Me.dm12.Name = "dm12"
        Me.dm12.Size = New System.Drawing.Size(77, 20)
        Me.dm12.TabIndex = 4
        Me.dm12.Text = "Maquina"
        '
        'tm12
        '
        Me.tm12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm12.AutoSize = True
        Me.tm12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm12.Location = New System.Drawing.Point(195, 2)
        Me.tm12.Name = "tm12"
        Me.tm12.Size = New System.Drawing.Size(110, 16)
        Me.tm12.TabIndex = 3
        Me.tm12.Text = "Tipo de Maquina"
        '
        'u12
        '
        Me.u12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u12.AutoSize = True
        Me.u12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u12.Location = New System.Drawing.Point(3, 42)
        Me.u12.Name = "u12"
        Me.u12.Size = New System.Drawing.Size(71, 20)
        Me.u12.TabIndex = 2
        Me.u12.Text = "Usuario"
        '
        'f12
        '
        Me.f12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f12.AutoSize = True
        Me.f12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f12.Location = New System.Drawing.Point(3, 2)
        Me.f12.Name = "f12"
        Me.f12.Size = New System.Drawing.Size(72, 16)
        Me.f12.TabIndex = 1
        Me.f12.Text = "01/01/2012"
        '
        't12
        '
        Me.t12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t12.AutoSize = True
        Me.t12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12.Location = New System.Drawing.Point(110, 2)
        Me.t12.Name = "t12"
        Me.t12.Size = New System.Drawing.Size(79, 20)
        Me.t12.TabIndex = 0
        Me.t12.Text = "00:00:00"
        '
        'r11
        '
        Me.r11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r11.BackColor = System.Drawing.Color.Transparent
        Me.r11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r11.Controls.Add(Me.nusu11)
        Me.r11.Controls.Add(Me.Label26)
        Me.r11.Controls.Add(Me.idm11)
        Me.r11.Controls.Add(Me.idtm11)
        Me.r11.Controls.Add(Me.tr11)
        Me.r11.Controls.Add(Me.Label100)
        Me.r11.Controls.Add(Me.nm11)
        Me.r11.Controls.Add(Me.Label102)
        Me.r11.Controls.Add(Me.dm11)
        Me.r11.Controls.Add(Me.tm11)
        Me.r11.Controls.Add(Me.u11)
        Me.r11.Controls.Add(Me.f11)
        Me.r11.Controls.Add(Me.t11)
        Me.r11.Location = New System.Drawing.Point(5, 483)
        Me.r11.Name = "r11"
        Me.r11.Size = New System.Drawing.Size(501, 90)
        Me.r11.TabIndex = 18
        Me.r11.Visible = False
    End Sub

End Class
