Partial Class listusu
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.Panel4_calendario.Controls.Add(Me.año_az7)
        Me.Panel4_calendario.Controls.Add(Me.Label43)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az7)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az7)
        Me.Panel4_calendario.Controls.Add(Me.Label44)
        Me.Panel4_calendario.Controls.Add(Me.año_az6)
        Me.Panel4_calendario.Controls.Add(Me.Label41)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az6)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az6)
        Me.Panel4_calendario.Controls.Add(Me.Label42)
        Me.Panel4_calendario.Controls.Add(Me.año_az5)
        Me.Panel4_calendario.Controls.Add(Me.Label39)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az5)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az5)
        Me.Panel4_calendario.Controls.Add(Me.Label40)
        Me.Panel4_calendario.Controls.Add(Me.año_az4)
        Me.Panel4_calendario.Controls.Add(Me.Label37)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az4)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az4)
        Me.Panel4_calendario.Controls.Add(Me.Label38)
        Me.Panel4_calendario.Controls.Add(Me.año_az3)
        Me.Panel4_calendario.Controls.Add(Me.Label35)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az3)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az3)
        Me.Panel4_calendario.Controls.Add(Me.Label36)
        Me.Panel4_calendario.Controls.Add(Me.año_az2)
        Me.Panel4_calendario.Controls.Add(Me.Label33)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az2)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az2)
        Me.Panel4_calendario.Controls.Add(Me.Label34)
        Me.Panel4_calendario.Controls.Add(Me.año_az1)
        Me.Panel4_calendario.Controls.Add(Me.Label32)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az1)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az1)
        Me.Panel4_calendario.Controls.Add(Me.Label31)
        Me.Panel4_calendario.Location = New System.Drawing.Point(85, 16)
        Me.Panel4_calendario.Name = "Panel4_calendario"
        Me.Panel4_calendario.Size = New System.Drawing.Size(350, 360)
        Me.Panel4_calendario.TabIndex = 122
        Me.Panel4_calendario.Visible = False
        '
        'año_az15
        '
        Me.año_az15.Enabled = False
        Me.año_az15.Location = New System.Drawing.Point(310, 334)
        Me.año_az15.MaxLength = 4
        Me.año_az15.Name = "año_az15"
        Me.año_az15.Size = New System.Drawing.Size(39, 20)
        Me.año_az15.TabIndex = 197
        Me.año_az15.Text = "0000"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(87, 337)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(44, 13)
        Me.Label59.TabIndex = 196
        Me.Label59.Text = "Nombre"
        '
        'Calendario_az15
        '
        Me.Calendario_az15.FormattingEnabled = True
        Me.Calendario_az15.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az15.Location = New System.Drawing.Point(134, 333)
        Me.Calendario_az15.Name = "Calendario_az15"
        Me.Calendario_az15.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az15.TabIndex = 195
        Me.Calendario_az15.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az15
        '
        Me.cod_Calendario_az15.Location = New System.Drawing.Point(45, 333)
        Me.cod_Calendario_az15.MaxLength = 4
        Me.cod_Calendario_az15.Name = "cod_Calendario_az15"
        Me.cod_Calendario_az15.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az15.TabIndex = 194
        Me.cod_Calendario_az15.Text = "0000"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(3, 336)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(43, 13)
        Me.Label60.TabIndex = 193
        Me.Label60.Text = "Codigo:"
        '
        'año_az14
        '
        Me.año_az14.Enabled = False
        Me.año_az14.Location = New System.Drawing.Point(310, 310)
        Me.año_az14.MaxLength = 4
        Me.año_az14.Name = "año_az14"
        Me.año_az14.Size = New System.Drawing.Size(39, 20)
        Me.año_az14.TabIndex = 192
        Me.año_az14.Text = "0000"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(87, 313)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(44, 13)
        Me.Label57.TabIndex = 191
        Me.Label57.Text = "Nombre"
        '
        'Calendario_az14
        '
        Me.Calendario_az14.FormattingEnabled = True
        Me.Calendario_az14.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az14.Location = New System.Drawing.Point(134, 309)
        Me.Calendario_az14.Name = "Calendario_az14"
        Me.Calendario_az14.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az14.TabIndex = 190
        Me.Calendario_az14.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az14
        '
        Me.cod_Calendario_az14.Location = New System.Drawing.Point(45, 309)
        Me.cod_Calendario_az14.MaxLength = 4
        Me.cod_Calendario_az14.Name = "cod_Calendario_az14"
        Me.cod_Calendario_az14.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az14.TabIndex = 189
        Me.cod_Calendario_az14.Text = "0000"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(3, 312)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(43, 13)
        Me.Label58.TabIndex = 188
        Me.Label58.Text = "Codigo:"
        '
        'año_az13
        '
        Me.año_az13.Enabled = False
        Me.año_az13.Location = New System.Drawing.Point(310, 286)
        Me.año_az13.MaxLength = 4
        Me.año_az13.Name = "año_az13"
        Me.año_az13.Size = New System.Drawing.Size(39, 20)
        Me.año_az13.TabIndex = 187
        Me.año_az13.Text = "0000"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(87, 289)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(44, 13)
        Me.Label55.TabIndex = 186
        Me.Label55.Text = "Nombre"
        '
        'Calendario_az13
        '
        Me.Calendario_az13.FormattingEnabled = True
        Me.Calendario_az13.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az13.Location = New System.Drawing.Point(134, 285)
        Me.Calendario_az13.Name = "Calendario_az13"
        Me.Calendario_az13.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az13.TabIndex = 185
        Me.Calendario_az13.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az13
        '
        Me.cod_Calendario_az13.Location = New System.Drawing.Point(45, 285)
        Me.cod_Calendario_az13.MaxLength = 4
        Me.cod_Calendario_az13.Name = "cod_Calendario_az13"
        Me.cod_Calendario_az13.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az13.TabIndex = 184
        Me.cod_Calendario_az13.Text = "0000"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(3, 288)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(43, 13)
        Me.Label56.TabIndex = 183
        Me.Label56.Text = "Codigo:"
        '
        'año_az12
        '
        Me.año_az12.Enabled = False
        Me.año_az12.Location = New System.Drawing.Point(310, 262)
        Me.año_az12.MaxLength = 4
        Me.año_az12.Name = "año_az12"
        Me.año_az12.Size = New System.Drawing.Size(39, 20)
        Me.año_az12.TabIndex = 182
        Me.año_az12.Text = "0000"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(87, 265)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(44, 13)
        Me.Label53.TabIndex = 181
        Me.Label53.Text = "Nombre"
        '
        'Calendario_az12
        '
        Me.Calendario_az12.FormattingEnabled = True
        Me.Calendario_az12.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az12.Location = New System.Drawing.Point(134, 261)
        Me.Calendario_az12.Name = "Calendario_az12"
        Me.Calendario_az12.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az12.TabIndex = 180
        Me.Calendario_az12.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az12
        '
        Me.cod_Calendario_az12.Location = New System.Drawing.Point(45, 261)
        Me.cod_Calendario_az12.MaxLength = 4
        Me.cod_Calendario_az12.Name = "cod_Calendario_az12"
        Me.cod_Calendario_az12.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az12.TabIndex = 179
        Me.cod_Calendario_az12.Text = "0000"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(3, 264)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(43, 13)
        Me.Label54.TabIndex = 178
        Me.Label54.Text = "Codigo:"
        '
        'año_az11
        '
        Me.año_az11.Enabled = False
        Me.año_az11.Location = New System.Drawing.Point(310, 239)
        Me.año_az11.MaxLength = 4
        Me.año_az11.Name = "año_az11"
        Me.año_az11.Size = New System.Drawing.Size(39, 20)
        Me.año_az11.TabIndex = 177
        Me.año_az11.Text = "0000"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(87, 242)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(44, 13)
        Me.Label51.TabIndex = 176
        Me.Label51.Text = "Nombre"
        '
        'Calendario_az11
        '
        Me.Calendario_az11.FormattingEnabled = True
        Me.Calendario_az11.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az11.Location = New System.Drawing.Point(134, 238)
        Me.Calendario_az11.Name = "Calendario_az11"
        Me.Calendario_az11.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az11.TabIndex = 175
        Me.Calendario_az11.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az11
        '
        Me.cod_Calendario_az11.Location = New System.Drawing.Point(45, 238)
        Me.cod_Calendario_az11.MaxLength = 4
        Me.cod_Calendario_az11.Name = "cod_Calendario_az11"
        Me.cod_Calendario_az11.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az11.TabIndex = 174
        Me.cod_Calendario_az11.Text = "0000"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(3, 241)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(43, 13)
        Me.Label52.TabIndex = 173
        Me.Label52.Text = "Codigo:"
        '
        'año_az10
        '
        Me.año_az10.Enabled = False
        Me.año_az10.Location = New System.Drawing.Point(310, 215)
        Me.año_az10.MaxLength = 4
        Me.año_az10.Name = "año_az10"
        Me.año_az10.Size = New System.Drawing.Size(39, 20)
        Me.año_az10.TabIndex = 172
        Me.año_az10.Text = "0000"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(87, 218)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(44, 13)
        Me.Label49.TabIndex = 171
        Me.Label49.Text = "Nombre"
        '
        'Calendario_az10
        '
        Me.Calendario_az10.FormattingEnabled = True
        Me.Calendario_az10.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az10.Location = New System.Drawing.Point(134, 214)
        Me.Calendario_az10.Name = "Calendario_az10"
        Me.Calendario_az10.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az10.TabIndex = 170
        Me.Calendario_az10.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az10
        '
        Me.cod_Calendario_az10.Location = New System.Drawing.Point(45, 214)
        Me.cod_Calendario_az10.MaxLength = 4
        Me.cod_Calendario_az10.Name = "cod_Calendario_az10"
        Me.cod_Calendario_az10.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az10.TabIndex = 169
        Me.cod_Calendario_az10.Text = "0000"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(3, 217)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(43, 13)
        Me.Label50.TabIndex = 168
        Me.Label50.Text = "Codigo:"
        '
        'año_az9
        '
        Me.año_az9.Enabled = False
        Me.año_az9.Location = New System.Drawing.Point(310, 191)
        Me.año_az9.MaxLength = 4
        Me.año_az9.Name = "año_az9"
        Me.año_az9.Size = New System.Drawing.Size(39, 20)
        Me.año_az9.TabIndex = 167
        Me.año_az9.Text = "0000"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(87, 194)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(44, 13)
        Me.Label47.TabIndex = 166
        Me.Label47.Text = "Nombre"
        '
        'Calendario_az9
        '
        Me.Calendario_az9.FormattingEnabled = True
        Me.Calendario_az9.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az9.Location = New System.Drawing.Point(134, 190)
        Me.Calendario_az9.Name = "Calendario_az9"
        Me.Calendario_az9.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az9.TabIndex = 165
        Me.Calendario_az9.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az9
        '
        Me.cod_Calendario_az9.Location = New System.Drawing.Point(45, 190)
        Me.cod_Calendario_az9.MaxLength = 4
        Me.cod_Calendario_az9.Name = "cod_Calendario_az9"
        Me.cod_Calendario_az9.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az9.TabIndex = 164
        Me.cod_Calendario_az9.Text = "0000"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(3, 193)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(43, 13)
        Me.Label48.TabIndex = 163
        Me.Label48.Text = "Codigo:"
        '
        'año_az8
        '
        Me.año_az8.Enabled = False
        Me.año_az8.Location = New System.Drawing.Point(310, 168)
        Me.año_az8.MaxLength = 4
        Me.año_az8.Name = "año_az8"
        Me.año_az8.Size = New System.Drawing.Size(39, 20)
        Me.año_az8.TabIndex = 162
        Me.año_az8.Text = "0000"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(87, 171)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(44, 13)
        Me.Label45.TabIndex = 161
        Me.Label45.Text = "Nombre"
        '
        'Calendario_az8
        '
        Me.Calendario_az8.FormattingEnabled = True
        Me.Calendario_az8.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az8.Location = New System.Drawing.Point(134, 167)
        Me.Calendario_az8.Name = "Calendario_az8"
        Me.Calendario_az8.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az8.TabIndex = 160
        Me.Calendario_az8.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az8
        '
        Me.cod_Calendario_az8.Location = New System.Drawing.Point(45, 167)
        Me.cod_Calendario_az8.MaxLength = 4
        Me.cod_Calendario_az8.Name = "cod_Calendario_az8"
        Me.cod_Calendario_az8.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az8.TabIndex = 159
        Me.cod_Calendario_az8.Text = "0000"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 170)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(43, 13)
        Me.Label46.TabIndex = 158
        Me.Label46.Text = "Codigo:"
        '
        'año_az7
        '
        Me.año_az7.Enabled = False
        Me.año_az7.Location = New System.Drawing.Point(310, 145)
        Me.año_az7.MaxLength = 4
        Me.año_az7.Name = "año_az7"
        Me.año_az7.Size = New System.Drawing.Size(39, 20)
        Me.año_az7.TabIndex = 157
        Me.año_az7.Text = "0000"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(87, 148)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(44, 13)
        Me.Label43.TabIndex = 156
        Me.Label43.Text = "Nombre"
        '
        'Calendario_az7
        '
        Me.Calendario_az7.FormattingEnabled = True
        Me.Calendario_az7.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az7.Location = New System.Drawing.Point(134, 144)
        Me.Calendario_az7.Name = "Calendario_az7"
        Me.Calendario_az7.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az7.TabIndex = 155
        Me.Calendario_az7.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az7
        '
        Me.cod_Calendario_az7.Location = New System.Drawing.Point(45, 144)
        Me.cod_Calendario_az7.MaxLength = 4
        Me.cod_Calendario_az7.Name = "cod_Calendario_az7"
        Me.cod_Calendario_az7.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az7.TabIndex = 154
        Me.cod_Calendario_az7.Text = "0000"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(3, 147)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(43, 13)
        Me.Label44.TabIndex = 153
        Me.Label44.Text = "Codigo:"
        '
        'año_az6
        '
        Me.año_az6.Enabled = False
        Me.año_az6.Location = New System.Drawing.Point(310, 122)
        Me.año_az6.MaxLength = 4
        Me.año_az6.Name = "año_az6"
        Me.año_az6.Size = New System.Drawing.Size(39, 20)
        Me.año_az6.TabIndex = 152
        Me.año_az6.Text = "0000"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(87, 125)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(44, 13)
        Me.Label41.TabIndex = 151
        Me.Label41.Text = "Nombre"
        '
        'Calendario_az6
        '
        Me.Calendario_az6.FormattingEnabled = True
        Me.Calendario_az6.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az6.Location = New System.Drawing.Point(134, 121)
        Me.Calendario_az6.Name = "Calendario_az6"
        Me.Calendario_az6.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az6.TabIndex = 150
        Me.Calendario_az6.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az6
        '
        Me.cod_Calendario_az6.Location = New System.Drawing.Point(45, 121)
        Me.cod_Calendario_az6.MaxLength = 4
        Me.cod_Calendario_az6.Name = "cod_Calendario_az6"
        Me.cod_Calendario_az6.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az6.TabIndex = 149
        Me.cod_Calendario_az6.Text = "0000"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(3, 124)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(43, 13)
        Me.Label42.TabIndex = 148
        Me.Label42.Text = "Codigo:"
        '
        'año_az5
        '
        Me.año_az5.Enabled = False
        Me.año_az5.Location = New System.Drawing.Point(310, 100)
        Me.año_az5.MaxLength = 4
        Me.año_az5.Name = "año_az5"
        Me.año_az5.Size = New System.Drawing.Size(39, 20)
        Me.año_az5.TabIndex = 147
        Me.año_az5.Text = "0000"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(87, 103)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(44, 13)
        Me.Label39.TabIndex = 146
        Me.Label39.Text = "Nombre"
        '
        'Calendario_az5
        '
        Me.Calendario_az5.FormattingEnabled = True
        Me.Calendario_az5.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az5.Location = New System.Drawing.Point(134, 99)
        Me.Calendario_az5.Name = "Calendario_az5"
        Me.Calendario_az5.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az5.TabIndex = 145
        Me.Calendario_az5.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az5
        '
        Me.cod_Calendario_az5.Location = New System.Drawing.Point(45, 99)
        Me.cod_Calendario_az5.MaxLength = 4
        Me.cod_Calendario_az5.Name = "cod_Calendario_az5"
        Me.cod_Calendario_az5.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az5.TabIndex = 144
        Me.cod_Calendario_az5.Text = "0000"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(3, 102)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(43, 13)
        Me.Label40.TabIndex = 143
        Me.Label40.Text = "Codigo:"
        '
        'año_az4
        '
        Me.año_az4.Enabled = False
        Me.año_az4.Location = New System.Drawing.Point(310, 76)
        Me.año_az4.MaxLength = 4
        Me.año_az4.Name = "año_az4"
        Me.año_az4.Size = New System.Drawing.Size(39, 20)
        Me.año_az4.TabIndex = 142
        Me.año_az4.Text = "0000"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(87, 79)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(44, 13)
        Me.Label37.TabIndex = 141
        Me.Label37.Text = "Nombre"
        '
        'Calendario_az4
        '
        Me.Calendario_az4.FormattingEnabled = True
        Me.Calendario_az4.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az4.Location = New System.Drawing.Point(134, 75)
        Me.Calendario_az4.Name = "Calendario_az4"
        Me.Calendario_az4.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az4.TabIndex = 140
        Me.Calendario_az4.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az4
        '
        Me.cod_Calendario_az4.Location = New System.Drawing.Point(45, 75)
        Me.cod_Calendario_az4.MaxLength = 4
        Me.cod_Calendario_az4.Name = "cod_Calendario_az4"
        Me.cod_Calendario_az4.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az4.TabIndex = 139
        Me.cod_Calendario_az4.Text = "0000"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 78)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 13)
        Me.Label38.TabIndex = 138
        Me.Label38.Text = "Codigo:"
        '
        'año_az3
        '
        Me.año_az3.Enabled = False
        Me.año_az3.Location = New System.Drawing.Point(310, 53)
        Me.año_az3.MaxLength = 4
        Me.año_az3.Name = "año_az3"
        Me.año_az3.Size = New System.Drawing.Size(39, 20)
        Me.año_az3.TabIndex = 137
        Me.año_az3.Text = "0000"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(87, 56)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(44, 13)
        Me.Label35.TabIndex = 136
        Me.Label35.Text = "Nombre"
        '
        'Calendario_az3
        '
        Me.Calendario_az3.FormattingEnabled = True
        Me.Calendario_az3.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az3.Location = New System.Drawing.Point(134, 52)
        Me.Calendario_az3.Name = "Calendario_az3"
        Me.Calendario_az3.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az3.TabIndex = 135
        Me.Calendario_az3.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az3
        '
        Me.cod_Calendario_az3.Location = New System.Drawing.Point(45, 52)
        Me.cod_Calendario_az3.MaxLength = 4
        Me.cod_Calendario_az3.Name = "cod_Calendario_az3"
        Me.cod_Calendario_az3.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az3.TabIndex = 134
        Me.cod_Calendario_az3.Text = "0000"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(3, 55)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(43, 13)
        Me.Label36.TabIndex = 133
        Me.Label36.Text = "Codigo:"
        '
        'año_az2
        '
        Me.año_az2.Enabled = False
        Me.año_az2.Location = New System.Drawing.Point(310, 30)
        Me.año_az2.MaxLength = 4
        Me.año_az2.Name = "año_az2"
        Me.año_az2.Size = New System.Drawing.Size(39, 20)
        Me.año_az2.TabIndex = 132
        Me.año_az2.Text = "0000"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(87, 33)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 13)
        Me.Label33.TabIndex = 131
        Me.Label33.Text = "Nombre"
        '
        'Calendario_az2
        '
        Me.Calendario_az2.FormattingEnabled = True
        Me.Calendario_az2.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az2.Location = New System.Drawing.Point(134, 29)
        Me.Calendario_az2.Name = "Calendario_az2"
        Me.Calendario_az2.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az2.TabIndex = 130
        Me.Calendario_az2.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az2
        '
        Me.cod_Calendario_az2.Location = New System.Drawing.Point(45, 29)
        Me.cod_Calendario_az2.MaxLength = 4
        Me.cod_Calendario_az2.Name = "cod_Calendario_az2"
        Me.cod_Calendario_az2.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az2.TabIndex = 129
        Me.cod_Calendario_az2.Text = "0000"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 32)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(43, 13)
        Me.Label34.TabIndex = 128
        Me.Label34.Text = "Codigo:"
        '
        'año_az1
        '
        Me.año_az1.Enabled = False
        Me.año_az1.Location = New System.Drawing.Point(310, 7)
        Me.año_az1.MaxLength = 4
        Me.año_az1.Name = "año_az1"
        Me.año_az1.Size = New System.Drawing.Size(39, 20)
        Me.año_az1.TabIndex = 127
        Me.año_az1.Text = "0000"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(87, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(44, 13)
        Me.Label32.TabIndex = 126
        Me.Label32.Text = "Nombre"
        '
        'Calendario_az1
        '
        Me.Calendario_az1.FormattingEnabled = True
        Me.Calendario_az1.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az1.Location = New System.Drawing.Point(134, 6)
        Me.Calendario_az1.Name = "Calendario_az1"
        Me.Calendario_az1.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az1.TabIndex = 125
        Me.Calendario_az1.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az1
        '
        Me.cod_Calendario_az1.Location = New System.Drawing.Point(45, 6)
        Me.cod_Calendario_az1.MaxLength = 4
        Me.cod_Calendario_az1.Name = "cod_Calendario_az1"
        Me.cod_Calendario_az1.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az1.TabIndex = 124
        Me.cod_Calendario_az1.Text = "0000"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 13)
        Me.Label31.TabIndex = 123
        Me.Label31.Text = "Codigo:"
        '
        'Panel3_horario
        '
        Me.Panel3_horario.Controls.Add(Me.hz15)
        Me.Panel3_horario.Controls.Add(Me.hz14)
        Me.Panel3_horario.Controls.Add(Me.hz13)
        Me.Panel3_horario.Controls.Add(Me.hz12)
        Me.Panel3_horario.Controls.Add(Me.hz11)
        Me.Panel3_horario.Controls.Add(Me.hz10)
        Me.Panel3_horario.Controls.Add(Me.hz9)
        Me.Panel3_horario.Controls.Add(Me.hz8)
        Me.Panel3_horario.Controls.Add(Me.hz7)
        Me.Panel3_horario.Controls.Add(Me.hz6)
        Me.Panel3_horario.Controls.Add(Me.hz5)
        Me.Panel3_horario.Controls.Add(Me.hz4)
        Me.Panel3_horario.Controls.Add(Me.hz3)
        Me.Panel3_horario.Controls.Add(Me.hz2)
        Me.Panel3_horario.Controls.Add(Me.hz1)
        Me.Panel3_horario.Location = New System.Drawing.Point(85, 16)
        Me.Panel3_horario.Name = "Panel3_horario"
        Me.Panel3_horario.Size = New System.Drawing.Size(350, 360)
        Me.Panel3_horario.TabIndex = 30
        '
        'hz15
        '
        Me.hz15.FormattingEnabled = True
        Me.hz15.Location = New System.Drawing.Point(12, 333)
        Me.hz15.Name = "hz15"
        Me.hz15.Size = New System.Drawing.Size(321, 21)
        Me.hz15.TabIndex = 29
        '
        'hz14
        '
        Me.hz14.FormattingEnabled = True
        Me.hz14.Location = New System.Drawing.Point(12, 309)
        Me.hz14.Name = "hz14"
        Me.hz14.Size = New System.Drawing.Size(321, 21)
        Me.hz14.TabIndex = 27
        '
        'hz13
        '
        Me.hz13.FormattingEnabled = True
        Me.hz13.Location = New System.Drawing.Point(12, 285)
        Me.hz13.Name = "hz13"
        Me.hz13.Size = New System.Drawing.Size(321, 21)
        Me.hz13.TabIndex = 26
        '
        'hz12
        '
        Me.hz12.FormattingEnabled = True
        Me.hz12.Location = New System.Drawing.Point(12, 262)
        Me.hz12.Name = "hz12"
        Me.hz12.Size = New System.Drawing.Size(321, 21)
        Me.hz12.TabIndex = 25
        '
        'hz11
        '
        Me.hz11.FormattingEnabled = True
        Me.hz11.Location = New System.Drawing.Point(12, 239)
        Me.hz11.Name = "hz11"
        Me.hz11.Size = New System.Drawing.Size(321, 21)
        Me.hz11.TabIndex = 24
        '
        'hz10
        '
        Me.hz10.FormattingEnabled = True
        Me.hz10.Location = New System.Drawing.Point(12, 215)
        Me.hz10.Name = "hz10"
        Me.hz10.Size = New System.Drawing.Size(321, 21)
        Me.hz10.TabIndex = 19
        '
        'hz9
        '
        Me.hz9.FormattingEnabled = True
        Me.hz9.Location = New System.Drawing.Point(12, 191)
        Me.hz9.Name = "hz9"
        Me.hz9.Size = New System.Drawing.Size(321, 21)
        Me.hz9.TabIndex = 17
        '
        'hz8
        '
        Me.hz8.FormattingEnabled = True
        Me.hz8.Location = New System.Drawing.Point(12, 167)
        Me.hz8.Name = "hz8"
        Me.hz8.Size = New System.Drawing.Size(321, 21)
        Me.hz8.TabIndex = 16
        '
        'hz7
        '
        Me.hz7.FormattingEnabled = True
        Me.hz7.Location = New System.Drawing.Point(12, 144)
        Me.hz7.Name = "hz7"
        Me.hz7.Size = New System.Drawing.Size(321, 21)
        Me.hz7.TabIndex = 15
        '
        'hz6
        '
        Me.hz6.FormattingEnabled = True
        Me.hz6.Location = New System.Drawing.Point(12, 121)
        Me.hz6.Name = "hz6"
        Me.hz6.Size = New System.Drawing.Size(321, 21)
        Me.hz6.TabIndex = 14
        '
        'hz5
        '
        Me.hz5.FormattingEnabled = True
        Me.hz5.Location = New System.Drawing.Point(12, 97)
        Me.hz5.Name = "hz5"
        Me.hz5.Size = New System.Drawing.Size(321, 21)
        Me.hz5.TabIndex = 9
        '
        'hz4
        '
        Me.hz4.FormattingEnabled = True
        Me.hz4.Location = New System.Drawing.Point(12, 73)
        Me.hz4.Name = "hz4"
        Me.hz4.Size = New System.Drawing.Size(321, 21)
        Me.hz4.TabIndex = 7
        '
        'hz3
        '
        Me.hz3.FormattingEnabled = True
        Me.hz3.Location = New System.Drawing.Point(12, 50)
        Me.hz3.Name = "hz3"
        Me.hz3.Size = New System.Drawing.Size(321, 21)
        Me.hz3.TabIndex = 6
        '
        'hz2
        '
        Me.hz2.FormattingEnabled = True
        Me.hz2.Location = New System.Drawing.Point(12, 27)
        Me.hz2.Name = "hz2"
        Me.hz2.Size = New System.Drawing.Size(321, 21)
        Me.hz2.TabIndex = 5
        '
        'hz1
        '
        Me.hz1.FormattingEnabled = True
        Me.hz1.Location = New System.Drawing.Point(12, 4)
        Me.hz1.Name = "hz1"
        Me.hz1.Size = New System.Drawing.Size(321, 21)
        Me.hz1.TabIndex = 28
        '
        'az15
        '
        Me.az15.AutoSize = True
        Me.az15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az15.ForeColor = System.Drawing.Color.Black
        Me.az15.Location = New System.Drawing.Point(15, 351)
        Me.az15.Name = "az15"
        Me.az15.Size = New System.Drawing.Size(72, 17)
        Me.az15.TabIndex = 28
        Me.az15.Text = "Puerta 15"
        Me.az15.UseVisualStyleBackColor = True
        '
        'az14
        '
        Me.az14.AutoSize = True
        Me.az14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az14.ForeColor = System.Drawing.Color.Black
        Me.az14.Location = New System.Drawing.Point(15, 327)
        Me.az14.Name = "az14"
        Me.az14.Size = New System.Drawing.Size(72, 17)
        Me.az14.TabIndex = 23
        Me.az14.Text = "Puerta 14"
        Me.az14.UseVisualStyleBackColor = True
        '
        'az13
        '
        Me.az13.AutoSize = True
        Me.az13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az13.ForeColor = System.Drawing.Color.Black
        Me.az13.Location = New System.Drawing.Point(15, 303)
        Me.az13.Name = "az13"
        Me.az13.Size = New System.Drawing.Size(72, 17)
        Me.az13.TabIndex = 22
        Me.az13.Text = "Puerta 13"
        Me.az13.UseVisualStyleBackColor = True
        '
        'az12
        '
        Me.az12.AutoSize = True
        Me.az12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az12.ForeColor = System.Drawing.Color.Black
        Me.az12.Location = New System.Drawing.Point(15, 280)
        Me.az12.Name = "az12"
        Me.az12.Size = New System.Drawing.Size(72, 17)
        Me.az12.TabIndex = 21
        Me.az12.Text = "Puerta 12"
        Me.az12.UseVisualStyleBackColor = True
        '
        'az11
        '
        Me.az11.AutoSize = True
        Me.az11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az11.ForeColor = System.Drawing.Color.Black
        Me.az11.Location = New System.Drawing.Point(15, 257)
        Me.az11.Name = "az11"
        Me.az11.Size = New System.Drawing.Size(72, 17)
        Me.az11.TabIndex = 20
        Me.az11.Text = "Puerta 11"
        Me.az11.UseVisualStyleBackColor = True
        '
        'az10
        '
        Me.az10.AutoSize = True
        Me.az10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az10.ForeColor = System.Drawing.Color.Black
        Me.az10.Location = New System.Drawing.Point(15, 233)
        Me.az10.Name = "az10"
        Me.az10.Size = New System.Drawing.Size(72, 17)
        Me.az10.TabIndex = 18
        Me.az10.Text = "Puerta 10"
        Me.az10.UseVisualStyleBackColor = True
        '
        'az9
        '
        Me.az9.AutoSize = True
        Me.az9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az9.ForeColor = System.Drawing.Color.Black
        Me.az9.Location = New System.Drawing.Point(15, 209)
        Me.az9.Name = "az9"
        Me.az9.Size = New System.Drawing.Size(66, 17)
        Me.az9.TabIndex = 13
        Me.az9.Text = "Puerta 9"
        Me.az9.UseVisualStyleBackColor = True
        '
        'az8
        '
        Me.az8.AutoSize = True
        Me.az8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az8.ForeColor = System.Drawing.Color.Black
        Me.az8.Location = New System.Drawing.Point(15, 185)
        Me.az8.Name = "az8"
        Me.az8.Size = New System.Drawing.Size(66, 17)
        Me.az8.TabIndex = 12
        Me.az8.Text = "Puerta 8"
        Me.az8.UseVisualStyleBackColor = True
        '
        'az7
        '
        Me.az7.AutoSize = True
        Me.az7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az7.ForeColor = System.Drawing.Color.Black
        Me.az7.Location = New System.Drawing.Point(15, 162)
        Me.az7.Name = "az7"
        Me.az7.Size = New System.Drawing.Size(66, 17)
        Me.az7.TabIndex = 11
        Me.az7.Text = "Puerta 7"
        Me.az7.UseVisualStyleBackColor = True
        '
        'az6
        '
        Me.az6.AutoSize = True
        Me.az6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az6.ForeColor = System.Drawing.Color.Black
        Me.az6.Location = New System.Drawing.Point(15, 139)
        Me.az6.Name = "az6"
        Me.az6.Size = New System.Drawing.Size(66, 17)
        Me.az6.TabIndex = 10
        Me.az6.Text = "Puerta 6"
        Me.az6.UseVisualStyleBackColor = True
        '
        'az5
        '
        Me.az5.AutoSize = True
        Me.az5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az5.ForeColor = System.Drawing.Color.Black
        Me.az5.Location = New System.Drawing.Point(15, 115)
        Me.az5.Name = "az5"
        Me.az5.Size = New System.Drawing.Size(66, 17)
        Me.az5.TabIndex = 8
        Me.az5.Text = "Puerta 5"
        Me.az5.UseVisualStyleBackColor = True
        '
        'az4
        '
        Me.az4.AutoSize = True
        Me.az4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az4.ForeColor = System.Drawing.Color.Black
        Me.az4.Location = New System.Drawing.Point(15, 91)
        Me.az4.Name = "az4"
        Me.az4.Size = New System.Drawing.Size(66, 17)
        Me.az4.TabIndex = 3
        Me.az4.Text = "Puerta 4"
        Me.az4.UseVisualStyleBackColor = True
        '
        'az3
        '
        Me.az3.AutoSize = True
        Me.az3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az3.ForeColor = System.Drawing.Color.Black
        Me.az3.Location = New System.Drawing.Point(15, 68)
        Me.az3.Name = "az3"
        Me.az3.Size = New System.Drawing.Size(66, 17)
        Me.az3.TabIndex = 2
        Me.az3.Text = "Puerta 3"
        Me.az3.UseVisualStyleBackColor = True
        '
        'az2
        '
        Me.az2.AutoSize = True
        Me.az2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az2.ForeColor = System.Drawing.Color.Black
        Me.az2.Location = New System.Drawing.Point(15, 45)
        Me.az2.Name = "az2"
        Me.az2.Size = New System.Drawing.Size(66, 17)
        Me.az2.TabIndex = 1
        Me.az2.Text = "Puerta 2"
        Me.az2.UseVisualStyleBackColor = True
        '
        'az1
        '
        Me.az1.AutoSize = True
        Me.az1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az1.ForeColor = System.Drawing.Color.Black
        Me.az1.Location = New System.Drawing.Point(15, 22)
        Me.az1.Name = "az1"
        Me.az1.Size = New System.Drawing.Size(66, 17)
        Me.az1.TabIndex = 27
        Me.az1.Text = "Puerta 1"
        Me.az1.UseVisualStyleBackColor = True
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(735, 0)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(100, 20)
        Me.Text1.TabIndex = 125
        Me.Text1.Visible = False
        '
        'Panel1_Calendario
        '
        Me.Panel1_Calendario.BackColor = System.Drawing.Color.Transparent
        Me.Panel1_Calendario.Controls.Add(Me.año_Calendario)
        Me.Panel1_Calendario.Controls.Add(Me.Label30)
        Me.Panel1_Calendario.Controls.Add(Me.Label28)
        Me.Panel1_Calendario.Controls.Add(Me.calendario)
        Me.Panel1_Calendario.Controls.Add(Me.cod_calendario)
        Me.Panel1_Calendario.Controls.Add(Me.Label29)
        Me.Panel1_Calendario.Location = New System.Drawing.Point(-3, 358)
        Me.Panel1_Calendario.Name = "Panel1_Calendario"
        Me.Panel1_Calendario.Size = New System.Drawing.Size(517, 26)
        Me.Panel1_Calendario.TabIndex = 126
        Me.Panel1_Calendario.Visible = False
        '
        'año_Calendario
        '
        Me.año_Calendario.Enabled = False
        Me.año_Calendario.Location = New System.Drawing.Point(471, 4)
        Me.año_Calendario.MaxLength = 4
        Me.año_Calendario.Name = "año_Calendario"
        Me.año_Calendario.Size = New System.Drawing.Size(39, 20)
        Me.año_Calendario.TabIndex = 126
        Me.año_Calendario.Text = "0000"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(434, 7)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 13)
        Me.Label30.TabIndex = 125
        Me.Label30.Text = "Año:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(159, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(44, 13)
        Me.Label28.TabIndex = 124
        Me.Label28.Text = "Nombre"
        '
        'calendario
        '
        Me.calendario.FormattingEnabled = True
        Me.calendario.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.calendario.Location = New System.Drawing.Point(209, 3)
        Me.calendario.Name = "calendario"
        Me.calendario.Size = New System.Drawing.Size(200, 21)
        Me.calendario.TabIndex = 123
        Me.calendario.Text = "Seleccione Calendario"
        '
        'cod_calendario
        '
        Me.cod_calendario.Location = New System.Drawing.Point(110, 4)
        Me.cod_calendario.MaxLength = 4
        Me.cod_calendario.Name = "cod_calendario"
        Me.cod_calendario.Size = New System.Drawing.Size(39, 20)
        Me.cod_calendario.TabIndex = 122
        Me.cod_calendario.Text = "0000"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 7)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(103, 13)
        Me.Label29.TabIndex = 121
        Me.Label29.Text = "Codigo Calendario *:"
        '
        'Panel2_horario
        '
        Me.Panel2_horario.BackColor = System.Drawing.Color.Transparent
        Me.Panel2_horario.Controls.Add(Me.Label12)
        Me.Panel2_horario.Controls.Add(Me.horario)
        Me.Panel2_horario.Location = New System.Drawing.Point(-3, 358)
        Me.Panel2_horario.Name = "Panel2_horario"
        Me.Panel2_horario.Size = New System.Drawing.Size(517, 26)
        Me.Panel2_horario.TabIndex = 127
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(8, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Horario*"
        '
        'horario
        '
        Me.horario.FormattingEnabled = True
        Me.horario.Location = New System.Drawing.Point(110, 3)
        Me.horario.Name = "horario"
        Me.horario.Size = New System.Drawing.Size(400, 21)
        Me.horario.TabIndex = 17
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Location = New System.Drawing.Point(525, 462)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(78, 13)
        Me.Label62.TabIndex = 131
        Me.Label62.Text = "Precio H. Extra"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(525, 437)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(87, 13)
        Me.Label63.TabIndex = 130
        Me.Label63.Text = "Precio H. Normal"
        '
        'phn
        '
        Me.phn.Location = New System.Drawing.Point(614, 435)
        Me.phn.Name = "phn"
        Me.phn.Size = New System.Drawing.Size(40, 20)
        Me.phn.TabIndex = 129
        Me.phn.Text = "0"
        Me.phn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'phe
        '
        Me.phe.Location = New System.Drawing.Point(614, 459)
        Me.phe.Name = "phe"
        Me.phe.Size = New System.Drawing.Size(40, 20)
        Me.phe.TabIndex = 128
        Me.phe.Text = "0"
        Me.phe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'administrador
        '
        Me.administrador.AutoSize = True
        Me.administrador.BackColor = System.Drawing.Color.Transparent
        Me.administrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.administrador.ForeColor = System.Drawing.Color.Black
        Me.administrador.Location = New System.Drawing.Point(231, 76)
        Me.administrador.Name = "administrador"
        Me.administrador.Size = New System.Drawing.Size(89, 17)
    End Sub

End Class
