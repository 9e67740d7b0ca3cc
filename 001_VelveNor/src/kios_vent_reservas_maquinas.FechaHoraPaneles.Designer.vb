Partial Class kios_vent_reservas_maquinas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'nusu11
        '
        Me.nusu11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu11.AutoSize = True
        Me.nusu11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu11.Location = New System.Drawing.Point(378, 62)
        Me.nusu11.Name = "nusu11"
        Me.nusu11.Size = New System.Drawing.Size(15, 20)
        Me.nusu11.TabIndex = 14
        Me.nusu11.Text = "-"
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(262, 62)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 16)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Nº Usuarios :"
        '
        'idm11
        '
        Me.idm11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm11.AutoSize = True
        Me.idm11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm11.Location = New System.Drawing.Point(457, 42)
        Me.idm11.Name = "idm11"
        Me.idm11.Size = New System.Drawing.Size(15, 20)
        Me.idm11.TabIndex = 12
        Me.idm11.Text = "-"
        Me.idm11.Visible = False
        '
        'idtm11
        '
        Me.idtm11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm11.AutoSize = True
        Me.idtm11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm11.Location = New System.Drawing.Point(457, 20)
        Me.idtm11.Name = "idtm11"
        Me.idtm11.Size = New System.Drawing.Size(15, 20)
        Me.idtm11.TabIndex = 11
        Me.idtm11.Text = "-"
        Me.idtm11.Visible = False
        '
        'tr11
        '
        Me.tr11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr11.AutoSize = True
        Me.tr11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr11.Location = New System.Drawing.Point(152, 62)
        Me.tr11.Name = "tr11"
        Me.tr11.Size = New System.Drawing.Size(15, 20)
        Me.tr11.TabIndex = 8
        Me.tr11.Text = "-"
        '
        'Label100
        '
        Me.Label100.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(3, 62)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(113, 16)
        Me.Label100.TabIndex = 7
        Me.Label100.Text = "Tiempo Reserva:"
        '
        'nm11
        '
        Me.nm11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm11.AutoSize = True
        Me.nm11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm11.Location = New System.Drawing.Point(37, 22)
        Me.nm11.Name = "nm11"
        Me.nm11.Size = New System.Drawing.Size(15, 20)
        Me.nm11.TabIndex = 6
        Me.nm11.Text = "-"
        '
        'Label102
        '
        Me.Label102.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(3, 22)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(23, 16)
        Me.Label102.TabIndex = 5
        Me.Label102.Text = "Nº"
        '
        'dm11
        '
        Me.dm11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm11.AutoSize = True
        Me.dm11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm11.Location = New System.Drawing.Point(67, 22)
        Me.dm11.Name = "dm11"
        Me.dm11.Size = New System.Drawing.Size(77, 20)
        Me.dm11.TabIndex = 4
        Me.dm11.Text = "Maquina"
        '
        'tm11
        '
        Me.tm11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm11.AutoSize = True
        Me.tm11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm11.Location = New System.Drawing.Point(195, 2)
        Me.tm11.Name = "tm11"
        Me.tm11.Size = New System.Drawing.Size(110, 16)
        Me.tm11.TabIndex = 3
        Me.tm11.Text = "Tipo de Maquina"
        '
        'u11
        '
        Me.u11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u11.AutoSize = True
        Me.u11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u11.Location = New System.Drawing.Point(3, 42)
        Me.u11.Name = "u11"
        Me.u11.Size = New System.Drawing.Size(71, 20)
        Me.u11.TabIndex = 2
        Me.u11.Text = "Usuario"
        '
        'f11
        '
        Me.f11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f11.AutoSize = True
        Me.f11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f11.Location = New System.Drawing.Point(3, 2)
        Me.f11.Name = "f11"
        Me.f11.Size = New System.Drawing.Size(72, 16)
        Me.f11.TabIndex = 1
        Me.f11.Text = "01/01/2012"
        '
        't11
        '
        Me.t11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t11.AutoSize = True
        Me.t11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t11.Location = New System.Drawing.Point(110, 2)
        Me.t11.Name = "t11"
        Me.t11.Size = New System.Drawing.Size(79, 20)
        Me.t11.TabIndex = 0
        Me.t11.Text = "00:00:00"
        '
        'r10
        '
        Me.r10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r10.BackColor = System.Drawing.Color.Transparent
        Me.r10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r10.Controls.Add(Me.nusu10)
        Me.r10.Controls.Add(Me.Label24)
        Me.r10.Controls.Add(Me.idm10)
        Me.r10.Controls.Add(Me.idtm10)
        Me.r10.Controls.Add(Me.tr10)
        Me.r10.Controls.Add(Me.Label109)
        Me.r10.Controls.Add(Me.nm10)
        Me.r10.Controls.Add(Me.Label111)
        Me.r10.Controls.Add(Me.dm10)
        Me.r10.Controls.Add(Me.tm10)
        Me.r10.Controls.Add(Me.u10)
        Me.r10.Controls.Add(Me.f10)
        Me.r10.Controls.Add(Me.t10)
        Me.r10.Location = New System.Drawing.Point(513, 387)
        Me.r10.Name = "r10"
        Me.r10.Size = New System.Drawing.Size(501, 90)
        Me.r10.TabIndex = 17
        Me.r10.Visible = False
        '
        'nusu10
        '
        Me.nusu10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu10.AutoSize = True
        Me.nusu10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu10.Location = New System.Drawing.Point(387, 62)
        Me.nusu10.Name = "nusu10"
        Me.nusu10.Size = New System.Drawing.Size(15, 20)
        Me.nusu10.TabIndex = 14
        Me.nusu10.Text = "-"
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(271, 62)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(86, 16)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Nº Usuarios :"
        '
        'idm10
        '
        Me.idm10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm10.AutoSize = True
        Me.idm10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm10.Location = New System.Drawing.Point(460, 51)
        Me.idm10.Name = "idm10"
        Me.idm10.Size = New System.Drawing.Size(15, 20)
        Me.idm10.TabIndex = 12
        Me.idm10.Text = "-"
        Me.idm10.Visible = False
        '
        'idtm10
        '
        Me.idtm10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm10.AutoSize = True
        Me.idtm10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm10.Location = New System.Drawing.Point(460, 29)
        Me.idtm10.Name = "idtm10"
        Me.idtm10.Size = New System.Drawing.Size(15, 20)
        Me.idtm10.TabIndex = 11
        Me.idtm10.Text = "-"
        Me.idtm10.Visible = False
        '
        'tr10
        '
        Me.tr10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr10.AutoSize = True
        Me.tr10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr10.Location = New System.Drawing.Point(152, 62)
        Me.tr10.Name = "tr10"
        Me.tr10.Size = New System.Drawing.Size(15, 20)
        Me.tr10.TabIndex = 8
        Me.tr10.Text = "-"
        '
        'Label109
        '
        Me.Label109.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(3, 62)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(113, 16)
        Me.Label109.TabIndex = 7
        Me.Label109.Text = "Tiempo Reserva:"
        '
        'nm10
        '
        Me.nm10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm10.AutoSize = True
        Me.nm10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm10.Location = New System.Drawing.Point(37, 22)
        Me.nm10.Name = "nm10"
        Me.nm10.Size = New System.Drawing.Size(15, 20)
        Me.nm10.TabIndex = 6
        Me.nm10.Text = "-"
        '
        'Label111
        '
        Me.Label111.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(3, 22)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(23, 16)
        Me.Label111.TabIndex = 5
        Me.Label111.Text = "Nº"
        '
        'dm10
        '
        Me.dm10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm10.AutoSize = True
        Me.dm10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm10.Location = New System.Drawing.Point(67, 22)
        Me.dm10.Name = "dm10"
        Me.dm10.Size = New System.Drawing.Size(77, 20)
        Me.dm10.TabIndex = 4
        Me.dm10.Text = "Maquina"
        '
        'tm10
        '
        Me.tm10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm10.AutoSize = True
        Me.tm10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm10.Location = New System.Drawing.Point(195, 2)
        Me.tm10.Name = "tm10"
        Me.tm10.Size = New System.Drawing.Size(110, 16)
        Me.tm10.TabIndex = 3
        Me.tm10.Text = "Tipo de Maquina"
        '
        'u10
        '
        Me.u10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u10.AutoSize = True
        Me.u10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u10.Location = New System.Drawing.Point(3, 42)
        Me.u10.Name = "u10"
        Me.u10.Size = New System.Drawing.Size(71, 20)
        Me.u10.TabIndex = 2
        Me.u10.Text = "Usuario"
        '
        'f10
        '
        Me.f10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f10.AutoSize = True
        Me.f10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f10.Location = New System.Drawing.Point(3, 2)
        Me.f10.Name = "f10"
        Me.f10.Size = New System.Drawing.Size(72, 16)
        Me.f10.TabIndex = 1
        Me.f10.Text = "01/01/2012"
        '
        't10
        '
        Me.t10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t10.AutoSize = True
        Me.t10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t10.Location = New System.Drawing.Point(110, 2)
        Me.t10.Name = "t10"
        Me.t10.Size = New System.Drawing.Size(79, 20)
        Me.t10.TabIndex = 0
        Me.t10.Text = "00:00:00"
        '
        'r9
        '
        Me.r9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r9.BackColor = System.Drawing.Color.Transparent
        Me.r9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r9.Controls.Add(Me.nusu9)
        Me.r9.Controls.Add(Me.Label22)
        Me.r9.Controls.Add(Me.idm9)
        Me.r9.Controls.Add(Me.idtm9)
        Me.r9.Controls.Add(Me.tr9)
        Me.r9.Controls.Add(Me.Label118)
        Me.r9.Controls.Add(Me.nm9)
        Me.r9.Controls.Add(Me.Label120)
        Me.r9.Controls.Add(Me.dm9)
        Me.r9.Controls.Add(Me.tm9)
        Me.r9.Controls.Add(Me.u9)
        Me.r9.Controls.Add(Me.f9)
        Me.r9.Controls.Add(Me.t9)
        Me.r9.Location = New System.Drawing.Point(5, 387)
        Me.r9.Name = "r9"
        Me.r9.Size = New System.Drawing.Size(501, 90)
        Me.r9.TabIndex = 16
        Me.r9.Visible = False
        '
        'nusu9
        '
        Me.nusu9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu9.AutoSize = True
        Me.nusu9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu9.Location = New System.Drawing.Point(378, 62)
        Me.nusu9.Name = "nusu9"
        Me.nusu9.Size = New System.Drawing.Size(15, 20)
        Me.nusu9.TabIndex = 14
        Me.nusu9.Text = "-"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(262, 62)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 16)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "Nº Usuarios :"
        '
        'idm9
        '
        Me.idm9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm9.AutoSize = True
        Me.idm9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm9.Location = New System.Drawing.Point(467, 51)
        Me.idm9.Name = "idm9"
        Me.idm9.Size = New System.Drawing.Size(15, 20)
        Me.idm9.TabIndex = 12
        Me.idm9.Text = "-"
        Me.idm9.Visible = False
        '
        'idtm9
        '
        Me.idtm9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm9.AutoSize = True
        Me.idtm9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm9.Location = New System.Drawing.Point(467, 29)
        Me.idtm9.Name = "idtm9"
        Me.idtm9.Size = New System.Drawing.Size(15, 20)
        Me.idtm9.TabIndex = 11
        Me.idtm9.Text = "-"
        Me.idtm9.Visible = False
        '
        'tr9
        '
        Me.tr9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr9.AutoSize = True
        Me.tr9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr9.Location = New System.Drawing.Point(152, 62)
        Me.tr9.Name = "tr9"
        Me.tr9.Size = New System.Drawing.Size(15, 20)
        Me.tr9.TabIndex = 8
        Me.tr9.Text = "-"
        '
        'Label118
        '
        Me.Label118.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(3, 62)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(113, 16)
        Me.Label118.TabIndex = 7
        Me.Label118.Text = "Tiempo Reserva:"
        '
        'nm9
        '
        Me.nm9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm9.AutoSize = True
        Me.nm9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm9.Location = New System.Drawing.Point(37, 22)
        Me.nm9.Name = "nm9"
        Me.nm9.Size = New System.Drawing.Size(15, 20)
        Me.nm9.TabIndex = 6
        Me.nm9.Text = "-"
        '
        'Label120
        '
        Me.Label120.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(3, 22)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(23, 16)
        Me.Label120.TabIndex = 5
        Me.Label120.Text = "Nº"
        '
        'dm9
        '
        Me.dm9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm9.AutoSize = True
        Me.dm9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm9.Location = New System.Drawing.Point(67, 22)
        Me.dm9.Name = "dm9"
        Me.dm9.Size = New System.Drawing.Size(77, 20)
        Me.dm9.TabIndex = 4
        Me.dm9.Text = "Maquina"
        '
        'tm9
        '
        Me.tm9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm9.AutoSize = True
        Me.tm9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm9.Location = New System.Drawing.Point(195, 2)
        Me.tm9.Name = "tm9"
        Me.tm9.Size = New System.Drawing.Size(110, 16)
        Me.tm9.TabIndex = 3
        Me.tm9.Text = "Tipo de Maquina"
        '
        'u9
        '
        Me.u9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u9.AutoSize = True
        Me.u9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u9.Location = New System.Drawing.Point(3, 42)
        Me.u9.Name = "u9"
        Me.u9.Size = New System.Drawing.Size(71, 20)
        Me.u9.TabIndex = 2
        Me.u9.Text = "Usuario"
        '
        'f9
        '
        Me.f9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f9.AutoSize = True
        Me.f9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f9.Location = New System.Drawing.Point(3, 2)
        Me.f9.Name = "f9"
        Me.f9.Size = New System.Drawing.Size(72, 16)
        Me.f9.TabIndex = 1
        Me.f9.Text = "01/01/2012"
        '
        't9
        '
        Me.t9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t9.AutoSize = True
        Me.t9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t9.Location = New System.Drawing.Point(110, 2)
        Me.t9.Name = "t9"
        Me.t9.Size = New System.Drawing.Size(79, 20)
        Me.t9.TabIndex = 0
        Me.t9.Text = "00:00:00"
        '
        'fecha
        '
        Me.fecha.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.fecha.AutoSize = True
        Me.fecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha.Location = New System.Drawing.Point(338, 740)
        Me.fecha.Name = "fecha"
        Me.fecha.Size = New System.Drawing.Size(160, 31)
        Me.fecha.TabIndex = 23
        Me.fecha.Text = "01/01/2012"
        '
        'hora
        '
        Me.hora.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.hora.AutoSize = True
        Me.hora.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hora.Location = New System.Drawing.Point(508, 740)
        Me.hora.Name = "hora"
        Me.hora.Size = New System.Drawing.Size(87, 31)
        Me.hora.TabIndex = 22
        Me.hora.Text = "00:00"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 30000
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.Controls.Add(Me.r14)
        Me.Panel1.Controls.Add(Me.r13)
        Me.Panel1.Controls.Add(Me.r12)
        Me.Panel1.Controls.Add(Me.r11)
        Me.Panel1.Controls.Add(Me.r10)
        Me.Panel1.Controls.Add(Me.r9)
        Me.Panel1.Controls.Add(Me.r8)
        Me.Panel1.Controls.Add(Me.r7)
        Me.Panel1.Controls.Add(Me.r6)
        Me.Panel1.Controls.Add(Me.r5)
        Me.Panel1.Controls.Add(Me.r4)
        Me.Panel1.Controls.Add(Me.r3)
        Me.Panel1.Controls.Add(Me.r2)
        Me.Panel1.Controls.Add(Me.r1)
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1022, 674)
        Me.Panel1.TabIndex = 24
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel2.Controls.Add(Me.r28)
        Me.Panel2.Controls.Add(Me.r27)
        Me.Panel2.Controls.Add(Me.r26)
        Me.Panel2.Controls.Add(Me.r25)
        Me.Panel2.Controls.Add(Me.r24)
        Me.Panel2.Controls.Add(Me.r23)
        Me.Panel2.Controls.Add(Me.r22)
        Me.Panel2.Controls.Add(Me.r21)
        Me.Panel2.Controls.Add(Me.r20)
        Me.Panel2.Controls.Add(Me.r19)
        Me.Panel2.Controls.Add(Me.r18)
        Me.Panel2.Controls.Add(Me.r17)
        Me.Panel2.Controls.Add(Me.r16)
        Me.Panel2.Controls.Add(Me.r15)
        Me.Panel2.Location = New System.Drawing.Point(1, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1022, 674)
        Me.Panel2.TabIndex = 25
        Me.Panel2.Visible = False
        '
        'r28
        '
        Me.r28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r28.BackColor = System.Drawing.Color.Transparent
        Me.r28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r28.Controls.Add(Me.nusu28)
        Me.r28.Controls.Add(Me.Label6)
        Me.r28.Controls.Add(Me.idm28)
        Me.r28.Controls.Add(Me.idtm28)
        Me.r28.Controls.Add(Me.tr28)
        Me.r28.Controls.Add(Me.Label17)
        Me.r28.Controls.Add(Me.nm28)
        Me.r28.Controls.Add(Me.Label23)
        Me.r28.Controls.Add(Me.dm28)
        Me.r28.Controls.Add(Me.tm28)
        Me.r28.Controls.Add(Me.u28)
        Me.r28.Controls.Add(Me.f28)
        Me.r28.Controls.Add(Me.t28)
        Me.r28.Location = New System.Drawing.Point(513, 579)
        Me.r28.Name = "r28"
        Me.r28.Size = New System.Drawing.Size(501, 90)
        Me.r28.TabIndex = 21
        Me.r28.Visible = False
        '
        'nusu28
        '
        Me.nusu28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu28.AutoSize = True
        Me.nusu28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu28.Location = New System.Drawing.Point(387, 62)
        Me.nusu28.Name = "nusu28"
        Me.nusu28.Size = New System.Drawing.Size(15, 20)
        Me.nusu28.TabIndex = 14
        Me.nusu28.Text = "-"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(271, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Nº Usuarios :"
        '
        'idm28
        '
        Me.idm28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm28.AutoSize = True
        Me.idm28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm28.Location = New System.Drawing.Point(447, 42)
        Me.idm28.Name = "idm28"
        Me.idm28.Size = New System.Drawing.Size(15, 20)
        Me.idm28.TabIndex = 12
        Me.idm28.Text = "-"
        Me.idm28.Visible = False
        '
        'idtm28
        '
        Me.idtm28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm28.AutoSize = True
        Me.idtm28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm28.Location = New System.Drawing.Point(447, 20)
        Me.idtm28.Name = "idtm28"
        Me.idtm28.Size = New System.Drawing.Size(15, 20)
        Me.idtm28.TabIndex = 11
        Me.idtm28.Text = "-"
        Me.idtm28.Visible = False
        '
        'tr28
        '
        Me.tr28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr28.AutoSize = True
        Me.tr28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr28.Location = New System.Drawing.Point(152, 62)
        Me.tr28.Name = "tr28"
        Me.tr28.Size = New System.Drawing.Size(15, 20)
        Me.tr28.TabIndex = 8
        Me.tr28.Text = "-"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(113, 16)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Tiempo Reserva:"
        '
        'nm28
        '
        Me.nm28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm28.AutoSize = True
        Me.nm28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm28.Location = New System.Drawing.Point(37, 22)
        Me.nm28.Name = "nm28"
        Me.nm28.Size = New System.Drawing.Size(15, 20)
        Me.nm28.TabIndex = 6
        Me.nm28.Text = "-"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(23, 16)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "Nº"
        '
        'dm28
        '
        Me.dm28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm28.AutoSize = True
        Me.dm28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm28.Location = New System.Drawing.Point(67, 22)
        Me.dm28.Name = "dm28"
        Me.dm28.Size = New System.Drawing.Size(77, 20)
        Me.dm28.TabIndex = 4
        Me.dm28.Text = "Maquina"
        '
        'tm28
        '
        Me.tm28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm28.AutoSize = True
        Me.tm28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm28.Location = New System.Drawing.Point(195, 2)
        Me.tm28.Name = "tm28"
        Me.tm28.Size = New System.Drawing.Size(110, 16)
        Me.tm28.TabIndex = 3
        Me.tm28.Text = "Tipo de Maquina"
        '
        'u28
        '
        Me.u28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u28.AutoSize = True
        Me.u28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u28.Location = New System.Drawing.Point(3, 42)
        Me.u28.Name = "u28"
        Me.u28.Size = New System.Drawing.Size(71, 20)
        Me.u28.TabIndex = 2
        Me.u28.Text = "Usuario"
        '
        'f28
        '
        Me.f28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f28.AutoSize = True
        Me.f28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f28.Location = New System.Drawing.Point(3, 2)
        Me.f28.Name = "f28"
        Me.f28.Size = New System.Drawing.Size(72, 16)
        Me.f28.TabIndex = 1
        Me.f28.Text = "01/01/2012"
        '
        't28
        '
        Me.t28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t28.AutoSize = True
        Me.t28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t28.Location = New System.Drawing.Point(110, 2)
        Me.t28.Name = "t28"
        Me.t28.Size = New System.Drawing.Size(79, 20)
        Me.t28.TabIndex = 0
        Me.t28.Text = "00:00:00"
        '
        'r27
        '
        Me.r27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r27.BackColor = System.Drawing.Color.Transparent
        Me.r27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r27.Controls.Add(Me.nusu27)
        Me.r27.Controls.Add(Me.Label41)
        Me.r27.Controls.Add(Me.idm27)
        Me.r27.Controls.Add(Me.idtm27)
        Me.r27.Controls.Add(Me.tr27)
        Me.r27.Controls.Add(Me.Label45)
        Me.r27.Controls.Add(Me.nm27)
        Me.r27.Controls.Add(Me.Label49)
        Me.r27.Controls.Add(Me.dm27)
        Me.r27.Controls.Add(Me.tm27)
        Me.r27.Controls.Add(Me.u27)
        Me.r27.Controls.Add(Me.f27)
        Me.r27.Controls.Add(Me.t27)
        Me.r27.Location = New System.Drawing.Point(5, 579)
        Me.r27.Name = "r27"
        Me.r27.Size = New System.Drawing.Size(501, 90)
        Me.r27.TabIndex = 20
        Me.r27.Visible = False
        '
        'nusu27
        '
        Me.nusu27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu27.AutoSize = True
        Me.nusu27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu27.Location = New System.Drawing.Point(378, 62)
        Me.nusu27.Name = "nusu27"
        Me.nusu27.Size = New System.Drawing.Size(15, 20)
        Me.nusu27.TabIndex = 14
        Me.nusu27.Text = "-"
        '
        'Label41
        '
        Me.Label41.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(262, 62)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(86, 16)
        Me.Label41.TabIndex = 13
        Me.Label41.Text = "Nº Usuarios :"
        '
        'idm27
        '
        Me.idm27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm27.AutoSize = True
        Me.idm27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm27.Location = New System.Drawing.Point(457, 42)
        Me.idm27.Name = "idm27"
        Me.idm27.Size = New System.Drawing.Size(15, 20)
        Me.idm27.TabIndex = 12
        Me.idm27.Text = "-"
        Me.idm27.Visible = False
        '
        'idtm27
        '
        Me.idtm27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm27.AutoSize = True
        Me.idtm27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm27.Location = New System.Drawing.Point(457, 20)
        Me.idtm27.Name = "idtm27"
        Me.idtm27.Size = New System.Drawing.Size(15, 20)
        Me.idtm27.TabIndex = 11
        Me.idtm27.Text = "-"
        Me.idtm27.Visible = False
        '
        'tr27
        '
        Me.tr27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr27.AutoSize = True
        Me.tr27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr27.Location = New System.Drawing.Point(152, 62)
        Me.tr27.Name = "tr27"
        Me.tr27.Size = New System.Drawing.Size(15, 20)
        Me.tr27.TabIndex = 8
        Me.tr27.Text = "-"
        '
        'Label45
        '
        Me.Label45.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(3, 62)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(113, 16)
        Me.Label45.TabIndex = 7
        Me.Label45.Text = "Tiempo Reserva:"
        '
        'nm27
        '
        Me.nm27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm27.AutoSize = True
        Me.nm27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm27.Location = New System.Drawing.Point(37, 22)
        Me.nm27.Name = "nm27"
        Me.nm27.Size = New System.Drawing.Size(15, 20)
        Me.nm27.TabIndex = 6
        Me.nm27.Text = "-"
        '
        'Label49
        '
        Me.Label49.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(3, 22)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(23, 16)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = "Nº"
        '
        'dm27
        '
        Me.dm27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm27.AutoSize = True
        Me.dm27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm27.Location = New System.Drawing.Point(67, 22)
        Me.dm27.Name = "dm27"
        Me.dm27.Size = New System.Drawing.Size(77, 20)
        Me.dm27.TabIndex = 4
        Me.dm27.Text = "Maquina"
        '
        'tm27
        '
        Me.tm27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm27.AutoSize = True
        Me.tm27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm27.Location = New System.Drawing.Point(195, 2)
        Me.tm27.Name = "tm27"
        Me.tm27.Size = New System.Drawing.Size(110, 16)
        Me.tm27.TabIndex = 3
        Me.tm27.Text = "Tipo de Maquina"
        '
        'u27
        '
        Me.u27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u27.AutoSize = True
        Me.u27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u27.Location = New System.Drawing.Point(3, 42)
        Me.u27.Name = "u27"
        Me.u27.Size = New System.Drawing.Size(71, 20)
        Me.u27.TabIndex = 2
        Me.u27.Text = "Usuario"
        '
        'f27
        '
        Me.f27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f27.AutoSize = True
        Me.f27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f27.Location = New System.Drawing.Point(3, 2)
        Me.f27.Name = "f27"
        Me.f27.Size = New System.Drawing.Size(72, 16)
        Me.f27.TabIndex = 1
        Me.f27.Text = "01/01/2012"
        '
        't27
        '
        Me.t27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t27.AutoSize = True
        Me.t27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t27.Location = New System.Drawing.Point(110, 2)
        Me.t27.Name = "t27"
        Me.t27.Size = New System.Drawing.Size(79, 20)
        Me.t27.TabIndex = 0
        Me.t27.Text = "00:00:00"
        '
        'r26
        '
        Me.r26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r26.BackColor = System.Drawing.Color.Transparent
        Me.r26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r26.Controls.Add(Me.nusu26)
        Me.r26.Controls.Add(Me.Label58)
        Me.r26.Controls.Add(Me.idm26)
        Me.r26.Controls.Add(Me.idtm26)
        Me.r26.Controls.Add(Me.Label61)
        Me.r26.Controls.Add(Me.Label62)
        Me.r26.Controls.Add(Me.tr26)
        Me.r26.Controls.Add(Me.Label65)
        Me.r26.Controls.Add(Me.nm26)
        Me.r26.Controls.Add(Me.Label68)
        Me.r26.Controls.Add(Me.dm26)
        Me.r26.Controls.Add(Me.tm26)
        Me.r26.Controls.Add(Me.u26)
        Me.r26.Controls.Add(Me.f26)
        Me.r26.Controls.Add(Me.t26)
        Me.r26.Location = New System.Drawing.Point(513, 483)
        Me.r26.Name = "r26"
        Me.r26.Size = New System.Drawing.Size(501, 90)
        Me.r26.TabIndex = 19
        Me.r26.Visible = False
        '
        'nusu26
        '
        Me.nusu26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu26.AutoSize = True
        Me.nusu26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu26.Location = New System.Drawing.Point(387, 62)
        Me.nusu26.Name = "nusu26"
        Me.nusu26.Size = New System.Drawing.Size(15, 20)
        Me.nusu26.TabIndex = 16
        Me.nusu26.Text = "-"
        '
        'Label58
        '
        Me.Label58.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(271, 62)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(86, 16)
        Me.Label58.TabIndex = 15
        Me.Label58.Text = "Nº Usuarios :"
        '
        'idm26
        '
        Me.idm26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm26.AutoSize = True
        Me.idm26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm26.Location = New System.Drawing.Point(460, 42)
        Me.idm26.Name = "idm26"
        Me.idm26.Size = New System.Drawing.Size(15, 20)
        Me.idm26.TabIndex = 14
        Me.idm26.Text = "-"
        Me.idm26.Visible = False
        '
        'idtm26
        '
        Me.idtm26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm26.AutoSize = True
        Me.idtm26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm26.Location = New System.Drawing.Point(460, 20)
        Me.idtm26.Name = "idtm26"
        Me.idtm26.Size = New System.Drawing.Size(15, 20)
        Me.idtm26.TabIndex = 13
        Me.idtm26.Text = "-"
        Me.idtm26.Visible = False
        '
        'Label61
        '
        Me.Label61.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(876, 118)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(15, 20)
        Me.Label61.TabIndex = 12
        Me.Label61.Text = "-"
        Me.Label61.Visible = False
        '
        'Label62
        '
        Me.Label62.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(876, 96)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(15, 20)
        Me.Label62.TabIndex = 11
        Me.Label62.Text = "-"
        Me.Label62.Visible = False
        '
        'tr26
        '
        Me.tr26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr26.AutoSize = True
        Me.tr26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr26.Location = New System.Drawing.Point(152, 62)
        Me.tr26.Name = "tr26"
        Me.tr26.Size = New System.Drawing.Size(15, 20)
        Me.tr26.TabIndex = 8
        Me.tr26.Text = "-"
        '
        'Label65
        '
        Me.Label65.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(3, 62)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(113, 16)
        Me.Label65.TabIndex = 7
        Me.Label65.Text = "Tiempo Reserva:"
        '
        'nm26
        '
        Me.nm26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm26.AutoSize = True
        Me.nm26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm26.Location = New System.Drawing.Point(37, 22)
        Me.nm26.Name = "nm26"
        Me.nm26.Size = New System.Drawing.Size(15, 20)
        Me.nm26.TabIndex = 6
        Me.nm26.Text = "-"
        '
        'Label68
        '
        Me.Label68.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(3, 22)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(23, 16)
        Me.Label68.TabIndex = 5
        Me.Label68.Text = "Nº"
        '
        'dm26
        '
        Me.dm26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm26.AutoSize = True
        Me.dm26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm26.Location = New System.Drawing.Point(67, 22)
        Me.dm26.Name = "dm26"
        Me.dm26.Size = New System.Drawing.Size(77, 20)
        Me.dm26.TabIndex = 4
        Me.dm26.Text = "Maquina"
        '
        'tm26
        '
        Me.tm26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm26.AutoSize = True
        Me.tm26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm26.Location = New System.Drawing.Point(195, 2)
        Me.tm26.Name = "tm26"
        Me.tm26.Size = New System.Drawing.Size(110, 16)
        Me.tm26.TabIndex = 3
        Me.tm26.Text = "Tipo de Maquina"
        '
        'u26
        '
        Me.u26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u26.AutoSize = True
        Me.u26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u26.Location = New System.Drawing.Point(3, 42)
        Me.u26.Name = "u26"
        Me.u26.Size = New System.Drawing.Size(71, 20)
        Me.u26.TabIndex = 2
        Me.u26.Text = "Usuario"
        '
        'f26
        '
        Me.f26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f26.AutoSize = True
        Me.f26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f26.Location = New System.Drawing.Point(3, 2)
        Me.f26.Name = "f26"
        Me.f26.Size = New System.Drawing.Size(72, 16)
        Me.f26.TabIndex = 1
        Me.f26.Text = "01/01/2012"
        '
        't26
        '
        Me.t26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t26.AutoSize = True
        Me.t26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t26.Location = New System.Drawing.Point(110, 2)
        Me.t26.Name = "t26"
        Me.t26.Size = New System.Drawing.Size(79, 20)
        Me.t26.TabIndex = 0
        Me.t26.Text = "00:00:00"
        '
        'r25
        '
        Me.r25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r25.BackColor = System.Drawing.Color.Transparent
        Me.r25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r25.Controls.Add(Me.nusu25)
        Me.r25.Controls.Add(Me.Label77)
        Me.r25.Controls.Add(Me.idm25)
        Me.r25.Controls.Add(Me.idtm25)
        Me.r25.Controls.Add(Me.tr25)
        Me.r25.Controls.Add(Me.Label81)
        Me.r25.Controls.Add(Me.nm25)
        Me.r25.Controls.Add(Me.Label85)
        Me.r25.Controls.Add(Me.dm25)
        Me.r25.Controls.Add(Me.tm25)
        Me.r25.Controls.Add(Me.u25)
        Me.r25.Controls.Add(Me.f25)
        Me.r25.Controls.Add(Me.t25)
        Me.r25.Location = New System.Drawing.Point(5, 483)
        Me.r25.Name = "r25"
        Me.r25.Size = New System.Drawing.Size(501, 90)
        Me.r25.TabIndex = 18
        Me.r25.Visible = False
        '
        'nusu25
        '
        Me.nusu25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu25.AutoSize = True
        Me.nusu25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu25.Location = New System.Drawing.Point(378, 62)
        Me.nusu25.Name = "nusu25"
        Me.nusu25.Size = New System.Drawing.Size(15, 20)
        Me.nusu25.TabIndex = 14
        Me.nusu25.Text = "-"
        '
        'Label77
        '
        Me.Label77.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(262, 62)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(86, 16)
        Me.Label77.TabIndex = 13
        Me.Label77.Text = "Nº Usuarios :"
        '
        'idm25
        '
        Me.idm25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm25.AutoSize = True
        Me.idm25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm25.Location = New System.Drawing.Point(457, 42)
        Me.idm25.Name = "idm25"
        Me.idm25.Size = New System.Drawing.Size(15, 20)
        Me.idm25.TabIndex = 12
        Me.idm25.Text = "-"
        Me.idm25.Visible = False
        '
        'idtm25
        '
        Me.idtm25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm25.AutoSize = True
        Me.idtm25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm25.Location = New System.Drawing.Point(457, 20)
        Me.idtm25.Name = "idtm25"
        Me.idtm25.Size = New System.Drawing.Size(15, 20)
        Me.idtm25.TabIndex = 11
    End Sub
End Class
