Partial Class kios_vent_reservas_maquinas
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'idtm25
        '
        Me.idtm25.Text = "-"
        Me.idtm25.Visible = False
        '
        'tr25
        '
        Me.tr25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr25.AutoSize = True
        Me.tr25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr25.Location = New System.Drawing.Point(152, 62)
        Me.tr25.Name = "tr25"
        Me.tr25.Size = New System.Drawing.Size(15, 20)
        Me.tr25.TabIndex = 8
        Me.tr25.Text = "-"
        '
        'Label81
        '
        Me.Label81.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(3, 62)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(113, 16)
        Me.Label81.TabIndex = 7
        Me.Label81.Text = "Tiempo Reserva:"
        '
        'nm25
        '
        Me.nm25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm25.AutoSize = True
        Me.nm25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm25.Location = New System.Drawing.Point(37, 22)
        Me.nm25.Name = "nm25"
        Me.nm25.Size = New System.Drawing.Size(15, 20)
        Me.nm25.TabIndex = 6
        Me.nm25.Text = "-"
        '
        'Label85
        '
        Me.Label85.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(3, 22)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(23, 16)
        Me.Label85.TabIndex = 5
        Me.Label85.Text = "Nº"
        '
        'dm25
        '
        Me.dm25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm25.AutoSize = True
        Me.dm25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm25.Location = New System.Drawing.Point(67, 22)
        Me.dm25.Name = "dm25"
        Me.dm25.Size = New System.Drawing.Size(77, 20)
        Me.dm25.TabIndex = 4
        Me.dm25.Text = "Maquina"
        '
        'tm25
        '
        Me.tm25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm25.AutoSize = True
        Me.tm25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm25.Location = New System.Drawing.Point(195, 2)
        Me.tm25.Name = "tm25"
        Me.tm25.Size = New System.Drawing.Size(110, 16)
        Me.tm25.TabIndex = 3
        Me.tm25.Text = "Tipo de Maquina"
        '
        'u25
        '
        Me.u25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u25.AutoSize = True
        Me.u25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u25.Location = New System.Drawing.Point(3, 42)
        Me.u25.Name = "u25"
        Me.u25.Size = New System.Drawing.Size(71, 20)
        Me.u25.TabIndex = 2
        Me.u25.Text = "Usuario"
        '
        'f25
        '
        Me.f25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f25.AutoSize = True
        Me.f25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f25.Location = New System.Drawing.Point(3, 2)
        Me.f25.Name = "f25"
        Me.f25.Size = New System.Drawing.Size(72, 16)
        Me.f25.TabIndex = 1
        Me.f25.Text = "01/01/2012"
        '
        't25
        '
        Me.t25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t25.AutoSize = True
        Me.t25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t25.Location = New System.Drawing.Point(110, 2)
        Me.t25.Name = "t25"
        Me.t25.Size = New System.Drawing.Size(79, 20)
        Me.t25.TabIndex = 0
        Me.t25.Text = "00:00:00"
        '
        'r24
        '
        Me.r24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r24.BackColor = System.Drawing.Color.Transparent
        Me.r24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r24.Controls.Add(Me.nusu24)
        Me.r24.Controls.Add(Me.Label94)
        Me.r24.Controls.Add(Me.idm24)
        Me.r24.Controls.Add(Me.idtm24)
        Me.r24.Controls.Add(Me.tr24)
        Me.r24.Controls.Add(Me.Label98)
        Me.r24.Controls.Add(Me.nm24)
        Me.r24.Controls.Add(Me.Label101)
        Me.r24.Controls.Add(Me.dm24)
        Me.r24.Controls.Add(Me.tm24)
        Me.r24.Controls.Add(Me.u24)
        Me.r24.Controls.Add(Me.f24)
        Me.r24.Controls.Add(Me.t24)
        Me.r24.Location = New System.Drawing.Point(513, 387)
        Me.r24.Name = "r24"
        Me.r24.Size = New System.Drawing.Size(501, 90)
        Me.r24.TabIndex = 17
        Me.r24.Visible = False
        '
        'nusu24
        '
        Me.nusu24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu24.AutoSize = True
        Me.nusu24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu24.Location = New System.Drawing.Point(387, 62)
        Me.nusu24.Name = "nusu24"
        Me.nusu24.Size = New System.Drawing.Size(15, 20)
        Me.nusu24.TabIndex = 14
        Me.nusu24.Text = "-"
        '
        'Label94
        '
        Me.Label94.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(271, 62)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(86, 16)
        Me.Label94.TabIndex = 13
        Me.Label94.Text = "Nº Usuarios :"
        '
        'idm24
        '
        Me.idm24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm24.AutoSize = True
        Me.idm24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm24.Location = New System.Drawing.Point(460, 51)
        Me.idm24.Name = "idm24"
        Me.idm24.Size = New System.Drawing.Size(15, 20)
        Me.idm24.TabIndex = 12
        Me.idm24.Text = "-"
        Me.idm24.Visible = False
        '
        'idtm24
        '
        Me.idtm24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm24.AutoSize = True
        Me.idtm24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm24.Location = New System.Drawing.Point(460, 29)
        Me.idtm24.Name = "idtm24"
        Me.idtm24.Size = New System.Drawing.Size(15, 20)
        Me.idtm24.TabIndex = 11
        Me.idtm24.Text = "-"
        Me.idtm24.Visible = False
        '
        'tr24
        '
        Me.tr24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr24.AutoSize = True
        Me.tr24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr24.Location = New System.Drawing.Point(152, 62)
        Me.tr24.Name = "tr24"
        Me.tr24.Size = New System.Drawing.Size(15, 20)
        Me.tr24.TabIndex = 8
        Me.tr24.Text = "-"
        '
        'Label98
        '
        Me.Label98.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(3, 62)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(113, 16)
        Me.Label98.TabIndex = 7
        Me.Label98.Text = "Tiempo Reserva:"
        '
        'nm24
        '
        Me.nm24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm24.AutoSize = True
        Me.nm24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm24.Location = New System.Drawing.Point(37, 22)
        Me.nm24.Name = "nm24"
        Me.nm24.Size = New System.Drawing.Size(15, 20)
        Me.nm24.TabIndex = 6
        Me.nm24.Text = "-"
        '
        'Label101
        '
        Me.Label101.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(3, 22)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(23, 16)
        Me.Label101.TabIndex = 5
        Me.Label101.Text = "Nº"
        '
        'dm24
        '
        Me.dm24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm24.AutoSize = True
        Me.dm24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm24.Location = New System.Drawing.Point(67, 22)
        Me.dm24.Name = "dm24"
        Me.dm24.Size = New System.Drawing.Size(77, 20)
        Me.dm24.TabIndex = 4
        Me.dm24.Text = "Maquina"
        '
        'tm24
        '
        Me.tm24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm24.AutoSize = True
        Me.tm24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm24.Location = New System.Drawing.Point(195, 2)
        Me.tm24.Name = "tm24"
        Me.tm24.Size = New System.Drawing.Size(110, 16)
        Me.tm24.TabIndex = 3
        Me.tm24.Text = "Tipo de Maquina"
        '
        'u24
        '
        Me.u24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u24.AutoSize = True
        Me.u24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u24.Location = New System.Drawing.Point(3, 42)
        Me.u24.Name = "u24"
        Me.u24.Size = New System.Drawing.Size(71, 20)
        Me.u24.TabIndex = 2
        Me.u24.Text = "Usuario"
        '
        'f24
        '
        Me.f24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f24.AutoSize = True
        Me.f24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f24.Location = New System.Drawing.Point(3, 2)
        Me.f24.Name = "f24"
        Me.f24.Size = New System.Drawing.Size(72, 16)
        Me.f24.TabIndex = 1
        Me.f24.Text = "01/01/2012"
        '
        't24
        '
        Me.t24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t24.AutoSize = True
        Me.t24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t24.Location = New System.Drawing.Point(110, 2)
        Me.t24.Name = "t24"
        Me.t24.Size = New System.Drawing.Size(79, 20)
        Me.t24.TabIndex = 0
        Me.t24.Text = "00:00:00"
        '
        'r23
        '
        Me.r23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r23.BackColor = System.Drawing.Color.Transparent
        Me.r23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r23.Controls.Add(Me.nusu23)
        Me.r23.Controls.Add(Me.Label110)
        Me.r23.Controls.Add(Me.idm23)
        Me.r23.Controls.Add(Me.idtm23)
        Me.r23.Controls.Add(Me.tr23)
        Me.r23.Controls.Add(Me.Label115)
        Me.r23.Controls.Add(Me.nm23)
        Me.r23.Controls.Add(Me.Label117)
        Me.r23.Controls.Add(Me.dm23)
        Me.r23.Controls.Add(Me.tm23)
        Me.r23.Controls.Add(Me.u23)
        Me.r23.Controls.Add(Me.f23)
        Me.r23.Controls.Add(Me.t23)
        Me.r23.Location = New System.Drawing.Point(5, 387)
        Me.r23.Name = "r23"
        Me.r23.Size = New System.Drawing.Size(501, 90)
        Me.r23.TabIndex = 16
        Me.r23.Visible = False
        '
        'nusu23
        '
        Me.nusu23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu23.AutoSize = True
        Me.nusu23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu23.Location = New System.Drawing.Point(378, 62)
        Me.nusu23.Name = "nusu23"
        Me.nusu23.Size = New System.Drawing.Size(15, 20)
        Me.nusu23.TabIndex = 14
        Me.nusu23.Text = "-"
        '
        'Label110
        '
        Me.Label110.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(262, 62)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(86, 16)
        Me.Label110.TabIndex = 13
        Me.Label110.Text = "Nº Usuarios :"
        '
        'idm23
        '
        Me.idm23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm23.AutoSize = True
        Me.idm23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm23.Location = New System.Drawing.Point(467, 51)
        Me.idm23.Name = "idm23"
        Me.idm23.Size = New System.Drawing.Size(15, 20)
        Me.idm23.TabIndex = 12
        Me.idm23.Text = "-"
        Me.idm23.Visible = False
        '
        'idtm23
        '
        Me.idtm23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm23.AutoSize = True
        Me.idtm23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm23.Location = New System.Drawing.Point(467, 29)
        Me.idtm23.Name = "idtm23"
        Me.idtm23.Size = New System.Drawing.Size(15, 20)
        Me.idtm23.TabIndex = 11
        Me.idtm23.Text = "-"
        Me.idtm23.Visible = False
        '
        'tr23
        '
        Me.tr23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr23.AutoSize = True
        Me.tr23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr23.Location = New System.Drawing.Point(152, 62)
        Me.tr23.Name = "tr23"
        Me.tr23.Size = New System.Drawing.Size(15, 20)
        Me.tr23.TabIndex = 8
        Me.tr23.Text = "-"
        '
        'Label115
        '
        Me.Label115.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(3, 62)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(113, 16)
        Me.Label115.TabIndex = 7
        Me.Label115.Text = "Tiempo Reserva:"
        '
        'nm23
        '
        Me.nm23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm23.AutoSize = True
        Me.nm23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm23.Location = New System.Drawing.Point(37, 22)
        Me.nm23.Name = "nm23"
        Me.nm23.Size = New System.Drawing.Size(15, 20)
        Me.nm23.TabIndex = 6
        Me.nm23.Text = "-"
        '
        'Label117
        '
        Me.Label117.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(3, 22)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(23, 16)
        Me.Label117.TabIndex = 5
        Me.Label117.Text = "Nº"
        '
        'dm23
        '
        Me.dm23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm23.AutoSize = True
        Me.dm23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm23.Location = New System.Drawing.Point(67, 22)
        Me.dm23.Name = "dm23"
        Me.dm23.Size = New System.Drawing.Size(77, 20)
        Me.dm23.TabIndex = 4
        Me.dm23.Text = "Maquina"
        '
        'tm23
        '
        Me.tm23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm23.AutoSize = True
        Me.tm23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm23.Location = New System.Drawing.Point(195, 2)
        Me.tm23.Name = "tm23"
        Me.tm23.Size = New System.Drawing.Size(110, 16)
        Me.tm23.TabIndex = 3
        Me.tm23.Text = "Tipo de Maquina"
        '
        'u23
        '
        Me.u23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u23.AutoSize = True
        Me.u23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u23.Location = New System.Drawing.Point(3, 42)
        Me.u23.Name = "u23"
        Me.u23.Size = New System.Drawing.Size(71, 20)
        Me.u23.TabIndex = 2
        Me.u23.Text = "Usuario"
        '
        'f23
        '
        Me.f23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f23.AutoSize = True
        Me.f23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f23.Location = New System.Drawing.Point(3, 2)
        Me.f23.Name = "f23"
        Me.f23.Size = New System.Drawing.Size(72, 16)
        Me.f23.TabIndex = 1
        Me.f23.Text = "01/01/2012"
        '
        't23
        '
        Me.t23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t23.AutoSize = True
        Me.t23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t23.Location = New System.Drawing.Point(110, 2)
        Me.t23.Name = "t23"
        Me.t23.Size = New System.Drawing.Size(79, 20)
        Me.t23.TabIndex = 0
        Me.t23.Text = "00:00:00"
        '
        'r22
        '
        Me.r22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r22.BackColor = System.Drawing.Color.Transparent
        Me.r22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r22.Controls.Add(Me.nusu22)
        Me.r22.Controls.Add(Me.Label126)
        Me.r22.Controls.Add(Me.idm22)
        Me.r22.Controls.Add(Me.idtm22)
        Me.r22.Controls.Add(Me.tr22)
        Me.r22.Controls.Add(Me.Label130)
        Me.r22.Controls.Add(Me.nm22)
        Me.r22.Controls.Add(Me.Label132)
        Me.r22.Controls.Add(Me.dm22)
        Me.r22.Controls.Add(Me.tm22)
        Me.r22.Controls.Add(Me.u22)
        Me.r22.Controls.Add(Me.f22)
        Me.r22.Controls.Add(Me.t22)
        Me.r22.Location = New System.Drawing.Point(513, 291)
        Me.r22.Name = "r22"
        Me.r22.Size = New System.Drawing.Size(501, 90)
        Me.r22.TabIndex = 15
        Me.r22.Visible = False
        '
        'nusu22
        '
        Me.nusu22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu22.AutoSize = True
        Me.nusu22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu22.Location = New System.Drawing.Point(387, 62)
        Me.nusu22.Name = "nusu22"
        Me.nusu22.Size = New System.Drawing.Size(15, 20)
        Me.nusu22.TabIndex = 14
        Me.nusu22.Text = "-"
        '
        'Label126
        '
        Me.Label126.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(271, 62)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(86, 16)
        Me.Label126.TabIndex = 13
        Me.Label126.Text = "Nº Usuarios :"
        '
        'idm22
        '
        Me.idm22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm22.AutoSize = True
        Me.idm22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm22.Location = New System.Drawing.Point(447, 42)
        Me.idm22.Name = "idm22"
        Me.idm22.Size = New System.Drawing.Size(15, 20)
        Me.idm22.TabIndex = 12
        Me.idm22.Text = "-"
        Me.idm22.Visible = False
        '
        'idtm22
        '
        Me.idtm22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm22.AutoSize = True
        Me.idtm22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm22.Location = New System.Drawing.Point(447, 20)
        Me.idtm22.Name = "idtm22"
        Me.idtm22.Size = New System.Drawing.Size(15, 20)
        Me.idtm22.TabIndex = 11
        Me.idtm22.Text = "-"
        Me.idtm22.Visible = False
        '
        'tr22
        '
        Me.tr22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr22.AutoSize = True
        Me.tr22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr22.Location = New System.Drawing.Point(152, 62)
        Me.tr22.Name = "tr22"
        Me.tr22.Size = New System.Drawing.Size(15, 20)
        Me.tr22.TabIndex = 8
        Me.tr22.Text = "-"
        '
        'Label130
        '
        Me.Label130.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(3, 62)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(113, 16)
        Me.Label130.TabIndex = 7
        Me.Label130.Text = "Tiempo Reserva:"
        '
        'nm22
        '
        Me.nm22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm22.AutoSize = True
        Me.nm22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm22.Location = New System.Drawing.Point(37, 22)
        Me.nm22.Name = "nm22"
        Me.nm22.Size = New System.Drawing.Size(15, 20)
        Me.nm22.TabIndex = 6
        Me.nm22.Text = "-"
        '
        'Label132
        '
        Me.Label132.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.Location = New System.Drawing.Point(3, 22)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(23, 16)
        Me.Label132.TabIndex = 5
        Me.Label132.Text = "Nº"
        '
        'dm22
        '
        Me.dm22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm22.AutoSize = True
        Me.dm22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm22.Location = New System.Drawing.Point(67, 22)
        Me.dm22.Name = "dm22"
        Me.dm22.Size = New System.Drawing.Size(77, 20)
        Me.dm22.TabIndex = 4
        Me.dm22.Text = "Maquina"
        '
        'tm22
        '
        Me.tm22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm22.AutoSize = True
        Me.tm22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm22.Location = New System.Drawing.Point(195, 2)
        Me.tm22.Name = "tm22"
        Me.tm22.Size = New System.Drawing.Size(110, 16)
        Me.tm22.TabIndex = 3
        Me.tm22.Text = "Tipo de Maquina"
        '
        'u22
        '
        Me.u22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u22.AutoSize = True
        Me.u22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u22.Location = New System.Drawing.Point(3, 42)
        Me.u22.Name = "u22"
        Me.u22.Size = New System.Drawing.Size(71, 20)
        Me.u22.TabIndex = 2
        Me.u22.Text = "Usuario"
        '
        'f22
        '
        Me.f22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f22.AutoSize = True
        Me.f22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f22.Location = New System.Drawing.Point(3, 2)
        Me.f22.Name = "f22"
        Me.f22.Size = New System.Drawing.Size(72, 16)
        Me.f22.TabIndex = 1
        Me.f22.Text = "01/01/2012"
        '
        't22
        '
        Me.t22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t22.AutoSize = True
        Me.t22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t22.Location = New System.Drawing.Point(110, 2)
        Me.t22.Name = "t22"
        Me.t22.Size = New System.Drawing.Size(79, 20)
        Me.t22.TabIndex = 0
        Me.t22.Text = "00:00:00"
        '
        'r21
        '
        Me.r21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r21.BackColor = System.Drawing.Color.Transparent
        Me.r21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r21.Controls.Add(Me.nusu21)
        Me.r21.Controls.Add(Me.Label139)
        Me.r21.Controls.Add(Me.idm21)
        Me.r21.Controls.Add(Me.idtm21)
        Me.r21.Controls.Add(Me.tr21)
        Me.r21.Controls.Add(Me.Label143)
        Me.r21.Controls.Add(Me.nm21)
        Me.r21.Controls.Add(Me.Label145)
        Me.r21.Controls.Add(Me.dm21)
        Me.r21.Controls.Add(Me.tm21)
        Me.r21.Controls.Add(Me.u21)
        Me.r21.Controls.Add(Me.f21)
        Me.r21.Controls.Add(Me.t21)
        Me.r21.Location = New System.Drawing.Point(5, 291)
        Me.r21.Name = "r21"
        Me.r21.Size = New System.Drawing.Size(501, 90)
        Me.r21.TabIndex = 14
        Me.r21.Visible = False
        '
        'nusu21
        '
        Me.nusu21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu21.AutoSize = True
        Me.nusu21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu21.Location = New System.Drawing.Point(378, 62)
        Me.nusu21.Name = "nusu21"
        Me.nusu21.Size = New System.Drawing.Size(15, 20)
        Me.nusu21.TabIndex = 14
        Me.nusu21.Text = "-"
        '
        'Label139
        '
        Me.Label139.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label139.AutoSize = True
        Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.Location = New System.Drawing.Point(262, 62)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(86, 16)
        Me.Label139.TabIndex = 13
        Me.Label139.Text = "Nº Usuarios :"
        '
        'idm21
        '
        Me.idm21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm21.AutoSize = True
        Me.idm21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm21.Location = New System.Drawing.Point(457, 42)
        Me.idm21.Name = "idm21"
        Me.idm21.Size = New System.Drawing.Size(15, 20)
        Me.idm21.TabIndex = 12
        Me.idm21.Text = "-"
        Me.idm21.Visible = False
        '
        'idtm21
        '
        Me.idtm21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm21.AutoSize = True
        Me.idtm21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm21.Location = New System.Drawing.Point(457, 20)
        Me.idtm21.Name = "idtm21"
        Me.idtm21.Size = New System.Drawing.Size(15, 20)
        Me.idtm21.TabIndex = 11
        Me.idtm21.Text = "-"
        Me.idtm21.Visible = False
        '
        'tr21
        '
        Me.tr21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr21.AutoSize = True
        Me.tr21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr21.Location = New System.Drawing.Point(152, 62)
        Me.tr21.Name = "tr21"
        Me.tr21.Size = New System.Drawing.Size(15, 20)
        Me.tr21.TabIndex = 8
        Me.tr21.Text = "-"
        '
        'Label143
        '
        Me.Label143.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label143.AutoSize = True
        Me.Label143.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.Location = New System.Drawing.Point(3, 62)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(113, 16)
        Me.Label143.TabIndex = 7
        Me.Label143.Text = "Tiempo Reserva:"
        '
        'nm21
        '
        Me.nm21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm21.AutoSize = True
        Me.nm21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm21.Location = New System.Drawing.Point(37, 22)
        Me.nm21.Name = "nm21"
        Me.nm21.Size = New System.Drawing.Size(15, 20)
        Me.nm21.TabIndex = 6
        Me.nm21.Text = "-"
        '
        'Label145
        '
        Me.Label145.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label145.AutoSize = True
        Me.Label145.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label145.Location = New System.Drawing.Point(3, 22)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(23, 16)
        Me.Label145.TabIndex = 5
        Me.Label145.Text = "Nº"
        '
        'dm21
        '
        Me.dm21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm21.AutoSize = True
        Me.dm21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm21.Location = New System.Drawing.Point(67, 22)
        Me.dm21.Name = "dm21"
        Me.dm21.Size = New System.Drawing.Size(77, 20)
        Me.dm21.TabIndex = 4
        Me.dm21.Text = "Maquina"
        '
        'tm21
        '
        Me.tm21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm21.AutoSize = True
        Me.tm21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm21.Location = New System.Drawing.Point(195, 2)
        Me.tm21.Name = "tm21"
        Me.tm21.Size = New System.Drawing.Size(110, 16)
        Me.tm21.TabIndex = 3
        Me.tm21.Text = "Tipo de Maquina"
        '
        'u21
        '
        Me.u21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u21.AutoSize = True
        Me.u21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u21.Location = New System.Drawing.Point(3, 42)
        Me.u21.Name = "u21"
        Me.u21.Size = New System.Drawing.Size(71, 20)
        Me.u21.TabIndex = 2
        Me.u21.Text = "Usuario"
        '
        'f21
        '
        Me.f21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f21.AutoSize = True
        Me.f21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f21.Location = New System.Drawing.Point(3, 2)
        Me.f21.Name = "f21"
        Me.f21.Size = New System.Drawing.Size(72, 16)
        Me.f21.TabIndex = 1
        Me.f21.Text = "01/01/2012"
        '
        't21
        '
        Me.t21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t21.AutoSize = True
        Me.t21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t21.Location = New System.Drawing.Point(110, 2)
        Me.t21.Name = "t21"
        Me.t21.Size = New System.Drawing.Size(79, 20)
        Me.t21.TabIndex = 0
        Me.t21.Text = "00:00:00"
        '
        'r20
        '
        Me.r20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r20.BackColor = System.Drawing.Color.Transparent
        Me.r20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r20.Controls.Add(Me.nusu20)
        Me.r20.Controls.Add(Me.Label152)
        Me.r20.Controls.Add(Me.idm20)
        Me.r20.Controls.Add(Me.idtm20)
        Me.r20.Controls.Add(Me.tr20)
        Me.r20.Controls.Add(Me.Label156)
        Me.r20.Controls.Add(Me.nm20)
        Me.r20.Controls.Add(Me.Label158)
        Me.r20.Controls.Add(Me.dm20)
        Me.r20.Controls.Add(Me.tm20)
        Me.r20.Controls.Add(Me.u20)
        Me.r20.Controls.Add(Me.f20)
        Me.r20.Controls.Add(Me.t20)
        Me.r20.Location = New System.Drawing.Point(513, 195)
        Me.r20.Name = "r20"
        Me.r20.Size = New System.Drawing.Size(501, 90)
        Me.r20.TabIndex = 13
        Me.r20.Visible = False
        '
        'nusu20
        '
        Me.nusu20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu20.AutoSize = True
        Me.nusu20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu20.Location = New System.Drawing.Point(387, 62)
        Me.nusu20.Name = "nusu20"
        Me.nusu20.Size = New System.Drawing.Size(15, 20)
        Me.nusu20.TabIndex = 14
        Me.nusu20.Text = "-"
        '
        'Label152
        '
        Me.Label152.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label152.AutoSize = True
        Me.Label152.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.Location = New System.Drawing.Point(271, 62)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(86, 16)
        Me.Label152.TabIndex = 13
        Me.Label152.Text = "Nº Usuarios :"
        '
        'idm20
        '
        Me.idm20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm20.AutoSize = True
        Me.idm20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm20.Location = New System.Drawing.Point(460, 42)
        Me.idm20.Name = "idm20"
        Me.idm20.Size = New System.Drawing.Size(15, 20)
        Me.idm20.TabIndex = 12
        Me.idm20.Text = "-"
        Me.idm20.Visible = False
        '
        'idtm20
        '
        Me.idtm20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm20.AutoSize = True
        Me.idtm20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm20.Location = New System.Drawing.Point(460, 20)
        Me.idtm20.Name = "idtm20"
        Me.idtm20.Size = New System.Drawing.Size(15, 20)
        Me.idtm20.TabIndex = 11
        Me.idtm20.Text = "-"
        Me.idtm20.Visible = False
        '
        'tr20
        '
        Me.tr20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr20.AutoSize = True
        Me.tr20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr20.Location = New System.Drawing.Point(152, 62)
        Me.tr20.Name = "tr20"
        Me.tr20.Size = New System.Drawing.Size(15, 20)
        Me.tr20.TabIndex = 8
        Me.tr20.Text = "-"
        '
        'Label156
        '
        Me.Label156.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label156.AutoSize = True
        Me.Label156.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.Location = New System.Drawing.Point(3, 62)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(113, 16)
        Me.Label156.TabIndex = 7
        Me.Label156.Text = "Tiempo Reserva:"
        '
        'nm20
        '
        Me.nm20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm20.AutoSize = True
        Me.nm20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm20.Location = New System.Drawing.Point(37, 22)
        Me.nm20.Name = "nm20"
        Me.nm20.Size = New System.Drawing.Size(15, 20)
        Me.nm20.TabIndex = 6
        Me.nm20.Text = "-"
        '
        'Label158
        '
        Me.Label158.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(3, 22)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(23, 16)
        Me.Label158.TabIndex = 5
        Me.Label158.Text = "Nº"
        '
        'dm20
        '
        Me.dm20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm20.AutoSize = True
        Me.dm20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm20.Location = New System.Drawing.Point(67, 22)
        Me.dm20.Name = "dm20"
        Me.dm20.Size = New System.Drawing.Size(77, 20)
        Me.dm20.TabIndex = 4
        Me.dm20.Text = "Maquina"
        '
        'tm20
        '
        Me.tm20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm20.AutoSize = True
        Me.tm20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm20.Location = New System.Drawing.Point(195, 2)
        Me.tm20.Name = "tm20"
        Me.tm20.Size = New System.Drawing.Size(110, 16)
        Me.tm20.TabIndex = 3
        Me.tm20.Text = "Tipo de Maquina"
        '
        'u20
        '
        Me.u20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u20.AutoSize = True
        Me.u20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u20.Location = New System.Drawing.Point(3, 42)
        Me.u20.Name = "u20"
        Me.u20.Size = New System.Drawing.Size(71, 20)
        Me.u20.TabIndex = 2
        Me.u20.Text = "Usuario"
        '
        'f20
        '
        Me.f20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f20.AutoSize = True
        Me.f20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f20.Location = New System.Drawing.Point(3, 2)
        Me.f20.Name = "f20"
        Me.f20.Size = New System.Drawing.Size(72, 16)
        Me.f20.TabIndex = 1
        Me.f20.Text = "01/01/2012"
        '
        't20
        '
        Me.t20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t20.AutoSize = True
        Me.t20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t20.Location = New System.Drawing.Point(110, 2)
        Me.t20.Name = "t20"
        Me.t20.Size = New System.Drawing.Size(79, 20)
        Me.t20.TabIndex = 0
        Me.t20.Text = "00:00:00"
        '
        'r19
        '
        Me.r19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r19.BackColor = System.Drawing.Color.Transparent
        Me.r19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r19.Controls.Add(Me.nusu19)
        Me.r19.Controls.Add(Me.Label165)
        Me.r19.Controls.Add(Me.idm19)
        Me.r19.Controls.Add(Me.idtm19)
        Me.r19.Controls.Add(Me.tr19)
        Me.r19.Controls.Add(Me.Label169)
        Me.r19.Controls.Add(Me.nm19)
        Me.r19.Controls.Add(Me.Label171)
        Me.r19.Controls.Add(Me.dm19)
        Me.r19.Controls.Add(Me.tm19)
        Me.r19.Controls.Add(Me.u19)
        Me.r19.Controls.Add(Me.f19)
        Me.r19.Controls.Add(Me.t19)
        Me.r19.Location = New System.Drawing.Point(5, 195)
        Me.r19.Name = "r19"
        Me.r19.Size = New System.Drawing.Size(501, 90)
        Me.r19.TabIndex = 12
        Me.r19.Visible = False
        '
        'nusu19
        '
        Me.nusu19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu19.AutoSize = True
        Me.nusu19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu19.Location = New System.Drawing.Point(378, 62)
        Me.nusu19.Name = "nusu19"
        Me.nusu19.Size = New System.Drawing.Size(15, 20)
        Me.nusu19.TabIndex = 14
        Me.nusu19.Text = "-"
        '
        'Label165
        '
        Me.Label165.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label165.AutoSize = True
        Me.Label165.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.Location = New System.Drawing.Point(262, 62)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(86, 16)
        Me.Label165.TabIndex = 13
        Me.Label165.Text = "Nº Usuarios :"
        '
        'idm19
        '
        Me.idm19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm19.AutoSize = True
        Me.idm19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm19.Location = New System.Drawing.Point(467, 53)
        Me.idm19.Name = "idm19"
        Me.idm19.Size = New System.Drawing.Size(15, 20)
        Me.idm19.TabIndex = 12
        Me.idm19.Text = "-"
        Me.idm19.Visible = False
        '
        'idtm19
        '
        Me.idtm19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm19.AutoSize = True
        Me.idtm19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm19.Location = New System.Drawing.Point(467, 31)
        Me.idtm19.Name = "idtm19"
        Me.idtm19.Size = New System.Drawing.Size(15, 20)
        Me.idtm19.TabIndex = 11
        Me.idtm19.Text = "-"
        Me.idtm19.Visible = False
        '
        'tr19
        '
        Me.tr19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr19.AutoSize = True
        Me.tr19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr19.Location = New System.Drawing.Point(152, 62)
        Me.tr19.Name = "tr19"
        Me.tr19.Size = New System.Drawing.Size(15, 20)
        Me.tr19.TabIndex = 8
        Me.tr19.Text = "-"
        '
        'Label169
        '
        Me.Label169.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label169.AutoSize = True
        Me.Label169.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.Location = New System.Drawing.Point(3, 62)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(113, 16)
        Me.Label169.TabIndex = 7
        Me.Label169.Text = "Tiempo Reserva:"
        '
        'nm19
        '
        Me.nm19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm19.AutoSize = True
        Me.nm19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm19.Location = New System.Drawing.Point(37, 22)
        Me.nm19.Name = "nm19"
        Me.nm19.Size = New System.Drawing.Size(15, 20)
        Me.nm19.TabIndex = 6
        Me.nm19.Text = "-"
        '
        'Label171
        '
        Me.Label171.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label171.AutoSize = True
        Me.Label171.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.Location = New System.Drawing.Point(3, 22)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(23, 16)
        Me.Label171.TabIndex = 5
        Me.Label171.Text = "Nº"
        '
        'dm19
        '
        Me.dm19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm19.AutoSize = True
        Me.dm19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm19.Location = New System.Drawing.Point(67, 22)
        Me.dm19.Name = "dm19"
        Me.dm19.Size = New System.Drawing.Size(77, 20)
        Me.dm19.TabIndex = 4
        Me.dm19.Text = "Maquina"
        '
        'tm19
        '
        Me.tm19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm19.AutoSize = True
        Me.tm19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm19.Location = New System.Drawing.Point(195, 2)
        Me.tm19.Name = "tm19"
        Me.tm19.Size = New System.Drawing.Size(110, 16)
        Me.tm19.TabIndex = 3
        Me.tm19.Text = "Tipo de Maquina"
        '
        'u19
        '
        Me.u19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u19.AutoSize = True
        Me.u19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u19.Location = New System.Drawing.Point(3, 42)
        Me.u19.Name = "u19"
        Me.u19.Size = New System.Drawing.Size(71, 20)
        Me.u19.TabIndex = 2
        Me.u19.Text = "Usuario"
        '
        'f19
        '
        Me.f19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f19.AutoSize = True
        Me.f19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f19.Location = New System.Drawing.Point(3, 2)
        Me.f19.Name = "f19"
        Me.f19.Size = New System.Drawing.Size(72, 16)
        Me.f19.TabIndex = 1
        Me.f19.Text = "01/01/2012"
        '
        't19
        '
        Me.t19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t19.AutoSize = True
        Me.t19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t19.Location = New System.Drawing.Point(110, 2)
        Me.t19.Name = "t19"
        Me.t19.Size = New System.Drawing.Size(79, 20)
        Me.t19.TabIndex = 0
        Me.t19.Text = "00:00:00"
        '
        'r18
        '
        Me.r18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r18.BackColor = System.Drawing.Color.Transparent
        Me.r18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r18.Controls.Add(Me.nusu18)
        Me.r18.Controls.Add(Me.Label178)
        Me.r18.Controls.Add(Me.idm18)
        Me.r18.Controls.Add(Me.idtm18)
        Me.r18.Controls.Add(Me.tr18)
        Me.r18.Controls.Add(Me.Label182)
        Me.r18.Controls.Add(Me.nm18)
        Me.r18.Controls.Add(Me.Label184)
        Me.r18.Controls.Add(Me.dm18)
        Me.r18.Controls.Add(Me.tm18)
        Me.r18.Controls.Add(Me.u18)
        Me.r18.Controls.Add(Me.f18)
        Me.r18.Controls.Add(Me.t18)
        Me.r18.Location = New System.Drawing.Point(513, 99)
        Me.r18.Name = "r18"
        Me.r18.Size = New System.Drawing.Size(501, 90)
        Me.r18.TabIndex = 11
        Me.r18.Visible = False
        '
        'nusu18
        '
        Me.nusu18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu18.AutoSize = True
        Me.nusu18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu18.Location = New System.Drawing.Point(387, 62)
        Me.nusu18.Name = "nusu18"
        Me.nusu18.Size = New System.Drawing.Size(15, 20)
        Me.nusu18.TabIndex = 14
        Me.nusu18.Text = "-"
        '
        'Label178
        '
        Me.Label178.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label178.AutoSize = True

    End Sub

End Class
