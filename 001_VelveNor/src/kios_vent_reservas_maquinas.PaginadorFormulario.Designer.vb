Partial Class kios_vent_reservas_maquinas
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'Label178
        '
        Me.Label178.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label178.Location = New System.Drawing.Point(271, 62)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(86, 16)
        Me.Label178.TabIndex = 13
        Me.Label178.Text = "Nº Usuarios :"
        '
        'idm18
        '
        Me.idm18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm18.AutoSize = True
        Me.idm18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm18.Location = New System.Drawing.Point(460, 42)
        Me.idm18.Name = "idm18"
        Me.idm18.Size = New System.Drawing.Size(15, 20)
        Me.idm18.TabIndex = 12
        Me.idm18.Text = "-"
        Me.idm18.Visible = False
        '
        'idtm18
        '
        Me.idtm18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm18.AutoSize = True
        Me.idtm18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm18.Location = New System.Drawing.Point(460, 20)
        Me.idtm18.Name = "idtm18"
        Me.idtm18.Size = New System.Drawing.Size(15, 20)
        Me.idtm18.TabIndex = 11
        Me.idtm18.Text = "-"
        Me.idtm18.Visible = False
        '
        'tr18
        '
        Me.tr18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr18.AutoSize = True
        Me.tr18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr18.Location = New System.Drawing.Point(152, 62)
        Me.tr18.Name = "tr18"
        Me.tr18.Size = New System.Drawing.Size(15, 20)
        Me.tr18.TabIndex = 8
        Me.tr18.Text = "-"
        '
        'Label182
        '
        Me.Label182.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label182.AutoSize = True
        Me.Label182.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.Location = New System.Drawing.Point(3, 62)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(113, 16)
        Me.Label182.TabIndex = 7
        Me.Label182.Text = "Tiempo Reserva:"
        '
        'nm18
        '
        Me.nm18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm18.AutoSize = True
        Me.nm18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm18.Location = New System.Drawing.Point(37, 22)
        Me.nm18.Name = "nm18"
        Me.nm18.Size = New System.Drawing.Size(15, 20)
        Me.nm18.TabIndex = 6
        Me.nm18.Text = "-"
        '
        'Label184
        '
        Me.Label184.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label184.AutoSize = True
        Me.Label184.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label184.Location = New System.Drawing.Point(3, 22)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(23, 16)
        Me.Label184.TabIndex = 5
        Me.Label184.Text = "Nº"
        '
        'dm18
        '
        Me.dm18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm18.AutoSize = True
        Me.dm18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm18.Location = New System.Drawing.Point(67, 22)
        Me.dm18.Name = "dm18"
        Me.dm18.Size = New System.Drawing.Size(77, 20)
        Me.dm18.TabIndex = 4
        Me.dm18.Text = "Maquina"
        '
        'tm18
        '
        Me.tm18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm18.AutoSize = True
        Me.tm18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm18.Location = New System.Drawing.Point(195, 2)
        Me.tm18.Name = "tm18"
        Me.tm18.Size = New System.Drawing.Size(110, 16)
        Me.tm18.TabIndex = 3
        Me.tm18.Text = "Tipo de Maquina"
        '
        'u18
        '
        Me.u18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u18.AutoSize = True
        Me.u18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u18.Location = New System.Drawing.Point(3, 42)
        Me.u18.Name = "u18"
        Me.u18.Size = New System.Drawing.Size(71, 20)
        Me.u18.TabIndex = 2
        Me.u18.Text = "Usuario"
        '
        'f18
        '
        Me.f18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f18.AutoSize = True
        Me.f18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f18.Location = New System.Drawing.Point(3, 2)
        Me.f18.Name = "f18"
        Me.f18.Size = New System.Drawing.Size(72, 16)
        Me.f18.TabIndex = 1
        Me.f18.Text = "01/01/2012"
        '
        't18
        '
        Me.t18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t18.AutoSize = True
        Me.t18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t18.Location = New System.Drawing.Point(110, 2)
        Me.t18.Name = "t18"
        Me.t18.Size = New System.Drawing.Size(79, 20)
        Me.t18.TabIndex = 0
        Me.t18.Text = "00:00:00"
        '
        'r17
        '
        Me.r17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r17.BackColor = System.Drawing.Color.Transparent
        Me.r17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r17.Controls.Add(Me.nusu17)
        Me.r17.Controls.Add(Me.Label191)
        Me.r17.Controls.Add(Me.idm17)
        Me.r17.Controls.Add(Me.idtm17)
        Me.r17.Controls.Add(Me.tr17)
        Me.r17.Controls.Add(Me.Label195)
        Me.r17.Controls.Add(Me.nm17)
        Me.r17.Controls.Add(Me.Label197)
        Me.r17.Controls.Add(Me.dm17)
        Me.r17.Controls.Add(Me.tm17)
        Me.r17.Controls.Add(Me.u17)
        Me.r17.Controls.Add(Me.f17)
        Me.r17.Controls.Add(Me.t17)
        Me.r17.Location = New System.Drawing.Point(5, 99)
        Me.r17.Name = "r17"
        Me.r17.Size = New System.Drawing.Size(501, 90)
        Me.r17.TabIndex = 10
        Me.r17.Visible = False
        '
        'nusu17
        '
        Me.nusu17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu17.AutoSize = True
        Me.nusu17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu17.Location = New System.Drawing.Point(378, 62)
        Me.nusu17.Name = "nusu17"
        Me.nusu17.Size = New System.Drawing.Size(15, 20)
        Me.nusu17.TabIndex = 14
        Me.nusu17.Text = "-"
        '
        'Label191
        '
        Me.Label191.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label191.AutoSize = True
        Me.Label191.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label191.Location = New System.Drawing.Point(262, 62)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(86, 16)
        Me.Label191.TabIndex = 13
        Me.Label191.Text = "Nº Usuarios :"
        '
        'idm17
        '
        Me.idm17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm17.AutoSize = True
        Me.idm17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm17.Location = New System.Drawing.Point(467, 42)
        Me.idm17.Name = "idm17"
        Me.idm17.Size = New System.Drawing.Size(15, 20)
        Me.idm17.TabIndex = 12
        Me.idm17.Text = "-"
        Me.idm17.Visible = False
        '
        'idtm17
        '
        Me.idtm17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm17.AutoSize = True
        Me.idtm17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm17.Location = New System.Drawing.Point(467, 20)
        Me.idtm17.Name = "idtm17"
        Me.idtm17.Size = New System.Drawing.Size(15, 20)
        Me.idtm17.TabIndex = 11
        Me.idtm17.Text = "-"
        Me.idtm17.Visible = False
        '
        'tr17
        '
        Me.tr17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr17.AutoSize = True
        Me.tr17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr17.Location = New System.Drawing.Point(152, 62)
        Me.tr17.Name = "tr17"
        Me.tr17.Size = New System.Drawing.Size(15, 20)
        Me.tr17.TabIndex = 8
        Me.tr17.Text = "-"
        '
        'Label195
        '
        Me.Label195.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label195.AutoSize = True
        Me.Label195.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label195.Location = New System.Drawing.Point(3, 62)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(113, 16)
        Me.Label195.TabIndex = 7
        Me.Label195.Text = "Tiempo Reserva:"
        '
        'nm17
        '
        Me.nm17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm17.AutoSize = True
        Me.nm17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm17.Location = New System.Drawing.Point(37, 22)
        Me.nm17.Name = "nm17"
        Me.nm17.Size = New System.Drawing.Size(15, 20)
        Me.nm17.TabIndex = 6
        Me.nm17.Text = "-"
        '
        'Label197
        '
        Me.Label197.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label197.AutoSize = True
        Me.Label197.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.Location = New System.Drawing.Point(3, 22)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(23, 16)
        Me.Label197.TabIndex = 5
        Me.Label197.Text = "Nº"
        '
        'dm17
        '
        Me.dm17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm17.AutoSize = True
        Me.dm17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm17.Location = New System.Drawing.Point(67, 22)
        Me.dm17.Name = "dm17"
        Me.dm17.Size = New System.Drawing.Size(77, 20)
        Me.dm17.TabIndex = 4
        Me.dm17.Text = "Maquina"
        '
        'tm17
        '
        Me.tm17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm17.AutoSize = True
        Me.tm17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm17.Location = New System.Drawing.Point(195, 2)
        Me.tm17.Name = "tm17"
        Me.tm17.Size = New System.Drawing.Size(110, 16)
        Me.tm17.TabIndex = 3
        Me.tm17.Text = "Tipo de Maquina"
        '
        'u17
        '
        Me.u17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u17.AutoSize = True
        Me.u17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u17.Location = New System.Drawing.Point(3, 42)
        Me.u17.Name = "u17"
        Me.u17.Size = New System.Drawing.Size(71, 20)
        Me.u17.TabIndex = 2
        Me.u17.Text = "Usuario"
        '
        'f17
        '
        Me.f17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f17.AutoSize = True
        Me.f17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f17.Location = New System.Drawing.Point(3, 2)
        Me.f17.Name = "f17"
        Me.f17.Size = New System.Drawing.Size(72, 16)
        Me.f17.TabIndex = 1
        Me.f17.Text = "01/01/2012"
        '
        't17
        '
        Me.t17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t17.AutoSize = True
        Me.t17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t17.Location = New System.Drawing.Point(110, 2)
        Me.t17.Name = "t17"
        Me.t17.Size = New System.Drawing.Size(79, 20)
        Me.t17.TabIndex = 0
        Me.t17.Text = "00:00:00"
        '
        'r16
        '
        Me.r16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r16.BackColor = System.Drawing.Color.Transparent
        Me.r16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r16.Controls.Add(Me.nusu16)
        Me.r16.Controls.Add(Me.Label204)
        Me.r16.Controls.Add(Me.idm16)
        Me.r16.Controls.Add(Me.idtm16)
        Me.r16.Controls.Add(Me.tr16)
        Me.r16.Controls.Add(Me.Label208)
        Me.r16.Controls.Add(Me.nm16)
        Me.r16.Controls.Add(Me.Label210)
        Me.r16.Controls.Add(Me.dm16)
        Me.r16.Controls.Add(Me.tm16)
        Me.r16.Controls.Add(Me.u16)
        Me.r16.Controls.Add(Me.f16)
        Me.r16.Controls.Add(Me.t16)
        Me.r16.Location = New System.Drawing.Point(513, 3)
        Me.r16.Name = "r16"
        Me.r16.Size = New System.Drawing.Size(501, 90)
        Me.r16.TabIndex = 9
        Me.r16.Visible = False
        '
        'nusu16
        '
        Me.nusu16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu16.AutoSize = True
        Me.nusu16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu16.Location = New System.Drawing.Point(387, 62)
        Me.nusu16.Name = "nusu16"
        Me.nusu16.Size = New System.Drawing.Size(15, 20)
        Me.nusu16.TabIndex = 14
        Me.nusu16.Text = "-"
        '
        'Label204
        '
        Me.Label204.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label204.AutoSize = True
        Me.Label204.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label204.Location = New System.Drawing.Point(271, 62)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(86, 16)
        Me.Label204.TabIndex = 13
        Me.Label204.Text = "Nº Usuarios :"
        '
        'idm16
        '
        Me.idm16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm16.AutoSize = True
        Me.idm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm16.Location = New System.Drawing.Point(481, 22)
        Me.idm16.Name = "idm16"
        Me.idm16.Size = New System.Drawing.Size(15, 20)
        Me.idm16.TabIndex = 12
        Me.idm16.Text = "-"
        Me.idm16.Visible = False
        '
        'idtm16
        '
        Me.idtm16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm16.AutoSize = True
        Me.idtm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm16.Location = New System.Drawing.Point(481, 0)
        Me.idtm16.Name = "idtm16"
        Me.idtm16.Size = New System.Drawing.Size(15, 20)
        Me.idtm16.TabIndex = 11
        Me.idtm16.Text = "-"
        Me.idtm16.Visible = False
        '
        'tr16
        '
        Me.tr16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr16.AutoSize = True
        Me.tr16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr16.Location = New System.Drawing.Point(152, 62)
        Me.tr16.Name = "tr16"
        Me.tr16.Size = New System.Drawing.Size(15, 20)
        Me.tr16.TabIndex = 8
        Me.tr16.Text = "-"
        '
        'Label208
        '
        Me.Label208.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label208.AutoSize = True
        Me.Label208.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label208.Location = New System.Drawing.Point(3, 62)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(113, 16)
        Me.Label208.TabIndex = 7
        Me.Label208.Text = "Tiempo Reserva:"
        '
        'nm16
        '
        Me.nm16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm16.AutoSize = True
        Me.nm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm16.Location = New System.Drawing.Point(37, 22)
        Me.nm16.Name = "nm16"
        Me.nm16.Size = New System.Drawing.Size(15, 20)
        Me.nm16.TabIndex = 6
        Me.nm16.Text = "-"
        '
        'Label210
        '
        Me.Label210.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label210.AutoSize = True
        Me.Label210.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label210.Location = New System.Drawing.Point(3, 22)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(23, 16)
        Me.Label210.TabIndex = 5
        Me.Label210.Text = "Nº"
        '
        'dm16
        '
        Me.dm16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm16.AutoSize = True
        Me.dm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm16.Location = New System.Drawing.Point(67, 22)
        Me.dm16.Name = "dm16"
        Me.dm16.Size = New System.Drawing.Size(77, 20)
        Me.dm16.TabIndex = 4
        Me.dm16.Text = "Maquina"
        '
        'tm16
        '
        Me.tm16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm16.AutoSize = True
        Me.tm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm16.Location = New System.Drawing.Point(195, 2)
        Me.tm16.Name = "tm16"
        Me.tm16.Size = New System.Drawing.Size(110, 16)
        Me.tm16.TabIndex = 3
        Me.tm16.Text = "Tipo de Maquina"
        '
        'u16
        '
        Me.u16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u16.AutoSize = True
        Me.u16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u16.Location = New System.Drawing.Point(3, 42)
        Me.u16.Name = "u16"
        Me.u16.Size = New System.Drawing.Size(71, 20)
        Me.u16.TabIndex = 2
        Me.u16.Text = "Usuario"
        '
        'f16
        '
        Me.f16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f16.AutoSize = True
        Me.f16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f16.Location = New System.Drawing.Point(3, 2)
        Me.f16.Name = "f16"
        Me.f16.Size = New System.Drawing.Size(72, 16)
        Me.f16.TabIndex = 1
        Me.f16.Text = "01/01/2012"
        '
        't16
        '
        Me.t16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t16.AutoSize = True
        Me.t16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t16.Location = New System.Drawing.Point(110, 2)
        Me.t16.Name = "t16"
        Me.t16.Size = New System.Drawing.Size(79, 20)
        Me.t16.TabIndex = 0
        Me.t16.Text = "00:00:00"
        '
        'r15
        '
        Me.r15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r15.BackColor = System.Drawing.Color.Transparent
        Me.r15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r15.Controls.Add(Me.nusu15)
        Me.r15.Controls.Add(Me.Label217)
        Me.r15.Controls.Add(Me.idm15)
        Me.r15.Controls.Add(Me.idtm15)
        Me.r15.Controls.Add(Me.tr15)
        Me.r15.Controls.Add(Me.Label221)
        Me.r15.Controls.Add(Me.nm15)
        Me.r15.Controls.Add(Me.Label223)
        Me.r15.Controls.Add(Me.dm15)
        Me.r15.Controls.Add(Me.tm15)
        Me.r15.Controls.Add(Me.u15)
        Me.r15.Controls.Add(Me.f15)
        Me.r15.Controls.Add(Me.t15)
        Me.r15.Location = New System.Drawing.Point(5, 3)
        Me.r15.Name = "r15"
        Me.r15.Size = New System.Drawing.Size(501, 90)
        Me.r15.TabIndex = 0
        Me.r15.Visible = False
        '
        'nusu15
        '
        Me.nusu15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu15.AutoSize = True
        Me.nusu15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu15.Location = New System.Drawing.Point(378, 62)
        Me.nusu15.Name = "nusu15"
        Me.nusu15.Size = New System.Drawing.Size(15, 20)
        Me.nusu15.TabIndex = 12
        Me.nusu15.Text = "-"
        '
        'Label217
        '
        Me.Label217.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label217.AutoSize = True
        Me.Label217.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label217.Location = New System.Drawing.Point(262, 62)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(86, 16)
        Me.Label217.TabIndex = 11
        Me.Label217.Text = "Nº Usuarios :"
        '
        'idm15
        '
        Me.idm15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm15.AutoSize = True
        Me.idm15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm15.Location = New System.Drawing.Point(467, 22)
        Me.idm15.Name = "idm15"
        Me.idm15.Size = New System.Drawing.Size(15, 20)
        Me.idm15.TabIndex = 10
        Me.idm15.Text = "-"
        Me.idm15.Visible = False
        '
        'idtm15
        '
        Me.idtm15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm15.AutoSize = True
        Me.idtm15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm15.Location = New System.Drawing.Point(467, 0)
        Me.idtm15.Name = "idtm15"
        Me.idtm15.Size = New System.Drawing.Size(15, 20)
        Me.idtm15.TabIndex = 9
        Me.idtm15.Text = "-"
        Me.idtm15.Visible = False
        '
        'tr15
        '
        Me.tr15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr15.AutoSize = True
        Me.tr15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr15.Location = New System.Drawing.Point(152, 62)
        Me.tr15.Name = "tr15"
        Me.tr15.Size = New System.Drawing.Size(15, 20)
        Me.tr15.TabIndex = 8
        Me.tr15.Text = "-"
        '
        'Label221
        '
        Me.Label221.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label221.AutoSize = True
        Me.Label221.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label221.Location = New System.Drawing.Point(3, 62)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(113, 16)
        Me.Label221.TabIndex = 7
        Me.Label221.Text = "Tiempo Reserva:"
        '
        'nm15
        '
        Me.nm15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm15.AutoSize = True
        Me.nm15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm15.Location = New System.Drawing.Point(37, 22)
        Me.nm15.Name = "nm15"
        Me.nm15.Size = New System.Drawing.Size(15, 20)
        Me.nm15.TabIndex = 6
        Me.nm15.Text = "-"
        '
        'Label223
        '
        Me.Label223.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label223.AutoSize = True
        Me.Label223.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label223.Location = New System.Drawing.Point(3, 22)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(23, 16)
        Me.Label223.TabIndex = 5
        Me.Label223.Text = "Nº"
        '
        'dm15
        '
        Me.dm15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm15.AutoSize = True
        Me.dm15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm15.Location = New System.Drawing.Point(67, 22)
        Me.dm15.Name = "dm15"
        Me.dm15.Size = New System.Drawing.Size(77, 20)
        Me.dm15.TabIndex = 4
        Me.dm15.Text = "Maquina"
        '
        'tm15
        '
        Me.tm15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm15.AutoSize = True
        Me.tm15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm15.Location = New System.Drawing.Point(195, 2)
        Me.tm15.Name = "tm15"
        Me.tm15.Size = New System.Drawing.Size(110, 16)
        Me.tm15.TabIndex = 3
        Me.tm15.Text = "Tipo de Maquina"
        '
        'u15
        '
        Me.u15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u15.AutoSize = True
        Me.u15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u15.Location = New System.Drawing.Point(3, 42)
        Me.u15.Name = "u15"
        Me.u15.Size = New System.Drawing.Size(19, 20)
        Me.u15.TabIndex = 2
        Me.u15.Text = "u"
        '
        'f15
        '
        Me.f15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f15.AutoSize = True
        Me.f15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f15.Location = New System.Drawing.Point(3, 2)
        Me.f15.Name = "f15"
        Me.f15.Size = New System.Drawing.Size(72, 16)
        Me.f15.TabIndex = 1
        Me.f15.Text = "01/01/2012"
        '
        't15
        '
        Me.t15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t15.AutoSize = True
        Me.t15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t15.Location = New System.Drawing.Point(110, 2)
        Me.t15.Name = "t15"
        Me.t15.Size = New System.Drawing.Size(79, 20)
        Me.t15.TabIndex = 0
        Me.t15.Text = "00:00:00"
        '
        'Pagi
        '
        Me.Pagi.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Pagi.Location = New System.Drawing.Point(2, 752)
        Me.Pagi.Name = "Pagi"
        Me.Pagi.Size = New System.Drawing.Size(69, 15)
        Me.Pagi.TabIndex = 26
        Me.Pagi.Text = "Pagina 1"
        Me.Pagi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer2
        '
        Me.Timer2.Interval = 15000
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Location = New System.Drawing.Point(1, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1022, 674)
        Me.Panel3.TabIndex = 27
        Me.Panel3.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 672)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox2.Location = New System.Drawing.Point(1, 676)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1023, 65)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 28
        Me.PictureBox2.TabStop = False
        '
        'kios_vent_reservas_maquinas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Pagi)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.fecha)
        Me.Controls.Add(Me.hora)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "kios_vent_reservas_maquinas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "vent_reservas_maquinas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.r1.ResumeLayout(False)
        Me.r1.PerformLayout()
        Me.r2.ResumeLayout(False)
        Me.r2.PerformLayout()
        Me.r4.ResumeLayout(False)
        Me.r4.PerformLayout()
        Me.r3.ResumeLayout(False)
        Me.r3.PerformLayout()
        Me.r6.ResumeLayout(False)
        Me.r6.PerformLayout()
        Me.r5.ResumeLayout(False)
        Me.r5.PerformLayout()
        Me.r8.ResumeLayout(False)
        Me.r8.PerformLayout()
        Me.r7.ResumeLayout(False)
        Me.r7.PerformLayout()
        Me.r14.ResumeLayout(False)
        Me.r14.PerformLayout()
        Me.r13.ResumeLayout(False)
        Me.r13.PerformLayout()
        Me.r12.ResumeLayout(False)
        Me.r12.PerformLayout()
        Me.r11.ResumeLayout(False)
        Me.r11.PerformLayout()
        Me.r10.ResumeLayout(False)
        Me.r10.PerformLayout()
        Me.r9.ResumeLayout(False)
        Me.r9.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.r28.ResumeLayout(False)
        Me.r28.PerformLayout()
        Me.r27.ResumeLayout(False)
        Me.r27.PerformLayout()
        Me.r26.ResumeLayout(False)
        Me.r26.PerformLayout()
        Me.r25.ResumeLayout(False)
        Me.r25.PerformLayout()
        Me.r24.ResumeLayout(False)
        Me.r24.PerformLayout()
        Me.r23.ResumeLayout(False)
        Me.r23.PerformLayout()
        Me.r22.ResumeLayout(False)
        Me.r22.PerformLayout()
        Me.r21.ResumeLayout(False)
        Me.r21.PerformLayout()
        Me.r20.ResumeLayout(False)
        Me.r20.PerformLayout()
        Me.r19.ResumeLayout(False)
        Me.r19.PerformLayout()
        Me.r18.ResumeLayout(False)
        Me.r18.PerformLayout()
        Me.r17.ResumeLayout(False)
        Me.r17.PerformLayout()
        Me.r16.ResumeLayout(False)
        Me.r16.PerformLayout()
        Me.r15.ResumeLayout(False)
        Me.r15.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
