Partial Class form1
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponentPart7()
        Me.ims_26.Location = New System.Drawing.Point(445, 310)
        Me.ims_26.Name = "ims_26"
        Me.ims_26.Size = New System.Drawing.Size(87, 20)
        Me.ims_26.TabIndex = 151
        Me.ims_26.Text = "0"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.ForeColor = System.Drawing.Color.White
        Me.Label68.Location = New System.Drawing.Point(132, 52)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(40, 13)
        Me.Label68.TabIndex = 62
        Me.Label68.Text = "En uso"
        '
        'ims_25
        '
        Me.ims_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_25.ForeColor = System.Drawing.Color.White
        Me.ims_25.Location = New System.Drawing.Point(444, 286)
        Me.ims_25.Name = "ims_25"
        Me.ims_25.Size = New System.Drawing.Size(87, 20)
        Me.ims_25.TabIndex = 150
        Me.ims_25.Text = "0"
        '
        'tu_1
        '
        Me.tu_1.BackColor = System.Drawing.Color.White
        Me.tu_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_1.Location = New System.Drawing.Point(135, 71)
        Me.tu_1.Name = "tu_1"
        Me.tu_1.Size = New System.Drawing.Size(26, 19)
        Me.tu_1.TabIndex = 63
        '
        'ims_24
        '
        Me.ims_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_24.ForeColor = System.Drawing.Color.White
        Me.ims_24.Location = New System.Drawing.Point(445, 262)
        Me.ims_24.Name = "ims_24"
        Me.ims_24.Size = New System.Drawing.Size(87, 20)
        Me.ims_24.TabIndex = 149
        Me.ims_24.Text = "0"
        '
        'tu_2
        '
        Me.tu_2.BackColor = System.Drawing.Color.White
        Me.tu_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_2.Location = New System.Drawing.Point(135, 95)
        Me.tu_2.Name = "tu_2"
        Me.tu_2.Size = New System.Drawing.Size(26, 19)
        Me.tu_2.TabIndex = 64
        '
        'ims_23
        '
        Me.ims_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_23.ForeColor = System.Drawing.Color.White
        Me.ims_23.Location = New System.Drawing.Point(444, 238)
        Me.ims_23.Name = "ims_23"
        Me.ims_23.Size = New System.Drawing.Size(87, 20)
        Me.ims_23.TabIndex = 148
        Me.ims_23.Text = "0"
        '
        'tu_3
        '
        Me.tu_3.BackColor = System.Drawing.Color.White
        Me.tu_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_3.Location = New System.Drawing.Point(135, 119)
        Me.tu_3.Name = "tu_3"
        Me.tu_3.Size = New System.Drawing.Size(26, 19)
        Me.tu_3.TabIndex = 65
        '
        'ims_22
        '
        Me.ims_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_22.ForeColor = System.Drawing.Color.White
        Me.ims_22.Location = New System.Drawing.Point(445, 213)
        Me.ims_22.Name = "ims_22"
        Me.ims_22.Size = New System.Drawing.Size(87, 20)
        Me.ims_22.TabIndex = 147
        Me.ims_22.Text = "0"
        '
        'tu_4
        '
        Me.tu_4.BackColor = System.Drawing.Color.White
        Me.tu_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_4.Location = New System.Drawing.Point(135, 142)
        Me.tu_4.Name = "tu_4"
        Me.tu_4.Size = New System.Drawing.Size(26, 19)
        Me.tu_4.TabIndex = 66
        '
        'ims_21
        '
        Me.ims_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_21.ForeColor = System.Drawing.Color.White
        Me.ims_21.Location = New System.Drawing.Point(445, 189)
        Me.ims_21.Name = "ims_21"
        Me.ims_21.Size = New System.Drawing.Size(87, 20)
        Me.ims_21.TabIndex = 146
        Me.ims_21.Text = "0"
        '
        'tu_5
        '
        Me.tu_5.BackColor = System.Drawing.Color.White
        Me.tu_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_5.Location = New System.Drawing.Point(135, 166)
        Me.tu_5.Name = "tu_5"
        Me.tu_5.Size = New System.Drawing.Size(26, 19)
        Me.tu_5.TabIndex = 67
        '
        'ims_20
        '
        Me.ims_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_20.ForeColor = System.Drawing.Color.White
        Me.ims_20.Location = New System.Drawing.Point(445, 165)
        Me.ims_20.Name = "ims_20"
        Me.ims_20.Size = New System.Drawing.Size(87, 20)
        Me.ims_20.TabIndex = 145
        Me.ims_20.Text = "0"
        '
        'tu_6
        '
        Me.tu_6.BackColor = System.Drawing.Color.White
        Me.tu_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_6.Location = New System.Drawing.Point(135, 190)
        Me.tu_6.Name = "tu_6"
        Me.tu_6.Size = New System.Drawing.Size(26, 19)
        Me.tu_6.TabIndex = 68
        '
        'ims_19
        '
        Me.ims_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_19.ForeColor = System.Drawing.Color.White
        Me.ims_19.Location = New System.Drawing.Point(445, 141)
        Me.ims_19.Name = "ims_19"
        Me.ims_19.Size = New System.Drawing.Size(87, 20)
        Me.ims_19.TabIndex = 144
        Me.ims_19.Text = "0"
        '
        'tu_7
        '
        Me.tu_7.BackColor = System.Drawing.Color.White
        Me.tu_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_7.Location = New System.Drawing.Point(135, 214)
        Me.tu_7.Name = "tu_7"
        Me.tu_7.Size = New System.Drawing.Size(26, 19)
        Me.tu_7.TabIndex = 69
        '
        'ims_18
        '
        Me.ims_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_18.ForeColor = System.Drawing.Color.White
        Me.ims_18.Location = New System.Drawing.Point(445, 118)
        Me.ims_18.Name = "ims_18"
        Me.ims_18.Size = New System.Drawing.Size(87, 20)
        Me.ims_18.TabIndex = 143
        Me.ims_18.Text = "0"
        '
        'tu_8
        '
        Me.tu_8.BackColor = System.Drawing.Color.White
        Me.tu_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_8.Location = New System.Drawing.Point(135, 239)
        Me.tu_8.Name = "tu_8"
        Me.tu_8.Size = New System.Drawing.Size(26, 19)
        Me.tu_8.TabIndex = 70
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.ForeColor = System.Drawing.Color.White
        Me.Label85.Location = New System.Drawing.Point(445, 52)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(97, 13)
        Me.Label85.TabIndex = 142
        Me.Label85.Text = "Intervalo ( miliseg. )"
        '
        'tu_9
        '
        Me.tu_9.BackColor = System.Drawing.Color.White
        Me.tu_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_9.Location = New System.Drawing.Point(135, 263)
        Me.tu_9.Name = "tu_9"
        Me.tu_9.Size = New System.Drawing.Size(26, 19)
        Me.tu_9.TabIndex = 71
        '
        'tu_29
        '
        Me.tu_29.BackColor = System.Drawing.Color.White
        Me.tu_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_29.Location = New System.Drawing.Point(398, 383)
        Me.tu_29.Name = "tu_29"
        Me.tu_29.Size = New System.Drawing.Size(26, 19)
        Me.tu_29.TabIndex = 138
        '
        'tu_10
        '
        Me.tu_10.BackColor = System.Drawing.Color.White
        Me.tu_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_10.Location = New System.Drawing.Point(135, 287)
        Me.tu_10.Name = "tu_10"
        Me.tu_10.Size = New System.Drawing.Size(26, 19)
        Me.tu_10.TabIndex = 72
        '
        'tu_28
        '
        Me.tu_28.BackColor = System.Drawing.Color.White
        Me.tu_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_28.Location = New System.Drawing.Point(398, 359)
        Me.tu_28.Name = "tu_28"
        Me.tu_28.Size = New System.Drawing.Size(26, 19)
        Me.tu_28.TabIndex = 137
        '
        'tu_11
        '
        Me.tu_11.BackColor = System.Drawing.Color.White
        Me.tu_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_11.Location = New System.Drawing.Point(135, 311)
        Me.tu_11.Name = "tu_11"
        Me.tu_11.Size = New System.Drawing.Size(26, 19)
        Me.tu_11.TabIndex = 73
        '
        'tu_27
        '
        Me.tu_27.BackColor = System.Drawing.Color.White
        Me.tu_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_27.Location = New System.Drawing.Point(398, 335)
        Me.tu_27.Name = "tu_27"
        Me.tu_27.Size = New System.Drawing.Size(26, 19)
        Me.tu_27.TabIndex = 136
        '
        'tu_12
        '
        Me.tu_12.BackColor = System.Drawing.Color.White
        Me.tu_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_12.Location = New System.Drawing.Point(135, 335)
        Me.tu_12.Name = "tu_12"
        Me.tu_12.Size = New System.Drawing.Size(26, 19)
        Me.tu_12.TabIndex = 74
        '
        'tu_26
        '
        Me.tu_26.BackColor = System.Drawing.Color.White
        Me.tu_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_26.Location = New System.Drawing.Point(398, 311)
        Me.tu_26.Name = "tu_26"
        Me.tu_26.Size = New System.Drawing.Size(26, 19)
        Me.tu_26.TabIndex = 135
        '
        'tu_13
        '
        Me.tu_13.BackColor = System.Drawing.Color.White
        Me.tu_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_13.Location = New System.Drawing.Point(135, 359)
        Me.tu_13.Name = "tu_13"
        Me.tu_13.Size = New System.Drawing.Size(26, 19)
        Me.tu_13.TabIndex = 75
        '
        'tu_25
        '
        Me.tu_25.BackColor = System.Drawing.Color.White
        Me.tu_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_25.Location = New System.Drawing.Point(398, 287)
        Me.tu_25.Name = "tu_25"
        Me.tu_25.Size = New System.Drawing.Size(26, 19)
        Me.tu_25.TabIndex = 134
        '
        'tu_14
        '
        Me.tu_14.BackColor = System.Drawing.Color.White
        Me.tu_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_14.Location = New System.Drawing.Point(135, 383)
        Me.tu_14.Name = "tu_14"
        Me.tu_14.Size = New System.Drawing.Size(26, 19)
        Me.tu_14.TabIndex = 76
        '
        'tu_24
        '
        Me.tu_24.BackColor = System.Drawing.Color.White
        Me.tu_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_24.Location = New System.Drawing.Point(398, 263)
        Me.tu_24.Name = "tu_24"
        Me.tu_24.Size = New System.Drawing.Size(26, 19)
        Me.tu_24.TabIndex = 133
        '
        'tu_15
        '
        Me.tu_15.BackColor = System.Drawing.Color.White
        Me.tu_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_15.Location = New System.Drawing.Point(135, 407)
        Me.tu_15.Name = "tu_15"
        Me.tu_15.Size = New System.Drawing.Size(26, 19)
        Me.tu_15.TabIndex = 77
        '
        'tu_23
        '
        Me.tu_23.BackColor = System.Drawing.Color.White
        Me.tu_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_23.Location = New System.Drawing.Point(398, 239)
        Me.tu_23.Name = "tu_23"
        Me.tu_23.Size = New System.Drawing.Size(26, 19)
        Me.tu_23.TabIndex = 132
        '
        'CheckBox1
        '
        Me.CheckBox1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox1.Location = New System.Drawing.Point(267, 25)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(104, 24)
        Me.CheckBox1.TabIndex = 78
        Me.CheckBox1.Text = "Revisar"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'tu_22
        '
        Me.tu_22.BackColor = System.Drawing.Color.White
        Me.tu_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_22.Location = New System.Drawing.Point(398, 214)
        Me.tu_22.Name = "tu_22"
        Me.tu_22.Size = New System.Drawing.Size(26, 19)
        Me.tu_22.TabIndex = 131
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.Color.White
        Me.Label69.Location = New System.Drawing.Point(182, 52)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(97, 13)
        Me.Label69.TabIndex = 79
        Me.Label69.Text = "Intervalo ( miliseg. )"
        '
        'tu_21
        '
        Me.tu_21.BackColor = System.Drawing.Color.White
        Me.tu_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_21.Location = New System.Drawing.Point(398, 190)
        Me.tu_21.Name = "tu_21"
        Me.tu_21.Size = New System.Drawing.Size(26, 19)
        Me.tu_21.TabIndex = 130
        '
        'ims_1
        '
        Me.ims_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_1.ForeColor = System.Drawing.Color.White
        Me.ims_1.Location = New System.Drawing.Point(182, 70)
        Me.ims_1.Name = "ims_1"
        Me.ims_1.Size = New System.Drawing.Size(87, 20)
        Me.ims_1.TabIndex = 80
        Me.ims_1.Text = "0"
        '
        'tu_20
        '
        Me.tu_20.BackColor = System.Drawing.Color.White
        Me.tu_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_20.Location = New System.Drawing.Point(398, 166)
        Me.tu_20.Name = "tu_20"
        Me.tu_20.Size = New System.Drawing.Size(26, 19)
        Me.tu_20.TabIndex = 129
        '
        'ims_2
        '
        Me.ims_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_2.ForeColor = System.Drawing.Color.White
        Me.ims_2.Location = New System.Drawing.Point(182, 94)
        Me.ims_2.Name = "ims_2"
        Me.ims_2.Size = New System.Drawing.Size(87, 20)
        Me.ims_2.TabIndex = 81
        Me.ims_2.Text = "0"
        '
        'tu_19
        '
        Me.tu_19.BackColor = System.Drawing.Color.White
        Me.tu_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_19.Location = New System.Drawing.Point(398, 142)
        Me.tu_19.Name = "tu_19"
        Me.tu_19.Size = New System.Drawing.Size(26, 19)
        Me.tu_19.TabIndex = 128
        '
        'ims_3
        '
        Me.ims_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_3.ForeColor = System.Drawing.Color.White
        Me.ims_3.Location = New System.Drawing.Point(182, 118)
        Me.ims_3.Name = "ims_3"
        Me.ims_3.Size = New System.Drawing.Size(87, 20)
        Me.ims_3.TabIndex = 82
        Me.ims_3.Text = "0"
        '
        'tu_18
        '
        Me.tu_18.BackColor = System.Drawing.Color.White
        Me.tu_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_18.Location = New System.Drawing.Point(398, 119)
        Me.tu_18.Name = "tu_18"
        Me.tu_18.Size = New System.Drawing.Size(26, 19)
        Me.tu_18.TabIndex = 127
        '
        'ims_4
        '
        Me.ims_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_4.ForeColor = System.Drawing.Color.White
        Me.ims_4.Location = New System.Drawing.Point(182, 141)
        Me.ims_4.Name = "ims_4"
        Me.ims_4.Size = New System.Drawing.Size(87, 20)
        Me.ims_4.TabIndex = 83
        Me.ims_4.Text = "0"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.ForeColor = System.Drawing.Color.White
        Me.Label86.Location = New System.Drawing.Point(394, 52)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(40, 13)
        Me.Label86.TabIndex = 126
        Me.Label86.Text = "En uso"
        '
        'ims_5
        '
        Me.ims_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_5.ForeColor = System.Drawing.Color.White
        Me.ims_5.Location = New System.Drawing.Point(182, 165)
        Me.ims_5.Name = "ims_5"
        Me.ims_5.Size = New System.Drawing.Size(87, 20)
        Me.ims_5.TabIndex = 84
        Me.ims_5.Text = "0"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.ForeColor = System.Drawing.Color.White
        Me.Label87.Location = New System.Drawing.Point(339, 52)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(49, 13)
        Me.Label87.TabIndex = 125
        Me.Label87.Text = "Activado"
        '
        'ims_6
        '
        Me.ims_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_6.ForeColor = System.Drawing.Color.White
        Me.ims_6.Location = New System.Drawing.Point(182, 189)
        Me.ims_6.Name = "ims_6"
        Me.ims_6.Size = New System.Drawing.Size(87, 20)
        Me.ims_6.TabIndex = 85
        Me.ims_6.Text = "0"
        '
        'ims_7
        '
        Me.ims_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_7.ForeColor = System.Drawing.Color.White
        Me.ims_7.Location = New System.Drawing.Point(182, 213)
        Me.ims_7.Name = "ims_7"
        Me.ims_7.Size = New System.Drawing.Size(87, 20)
        Me.ims_7.TabIndex = 86
        Me.ims_7.Text = "0"
        '
        'ta_29
        '
        Me.ta_29.BackColor = System.Drawing.Color.White
        Me.ta_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_29.Location = New System.Drawing.Point(347, 383)
        Me.ta_29.Name = "ta_29"
        Me.ta_29.Size = New System.Drawing.Size(26, 19)
        Me.ta_29.TabIndex = 120
        '
        'ims_8
        '
        Me.ims_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_8.ForeColor = System.Drawing.Color.White
        Me.ims_8.Location = New System.Drawing.Point(182, 238)
        Me.ims_8.Name = "ims_8"
        Me.ims_8.Size = New System.Drawing.Size(87, 20)
        Me.ims_8.TabIndex = 87
        Me.ims_8.Text = "0"
        '
        'ta_28
        '
        Me.ta_28.BackColor = System.Drawing.Color.White
        Me.ta_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_28.Location = New System.Drawing.Point(347, 359)
        Me.ta_28.Name = "ta_28"
        Me.ta_28.Size = New System.Drawing.Size(26, 19)
        Me.ta_28.TabIndex = 119
        '
        'ims_9
        '
        Me.ims_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_9.ForeColor = System.Drawing.Color.White
        Me.ims_9.Location = New System.Drawing.Point(182, 262)
        Me.ims_9.Name = "ims_9"
        Me.ims_9.Size = New System.Drawing.Size(87, 20)
        Me.ims_9.TabIndex = 88
        Me.ims_9.Text = "0"
        '
        'ta_27
        '
        Me.ta_27.BackColor = System.Drawing.Color.White
        Me.ta_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_27.Location = New System.Drawing.Point(347, 335)
        Me.ta_27.Name = "ta_27"
        Me.ta_27.Size = New System.Drawing.Size(26, 19)
        Me.ta_27.TabIndex = 118
        '
        'ims_10
        '
        Me.ims_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_10.ForeColor = System.Drawing.Color.White
        Me.ims_10.Location = New System.Drawing.Point(182, 286)
        Me.ims_10.Name = "ims_10"
        Me.ims_10.Size = New System.Drawing.Size(87, 20)
        Me.ims_10.TabIndex = 89
        Me.ims_10.Text = "0"
        '
        'ta_26
        '
        Me.ta_26.BackColor = System.Drawing.Color.White
        Me.ta_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_26.Location = New System.Drawing.Point(347, 311)
        Me.ta_26.Name = "ta_26"
        Me.ta_26.Size = New System.Drawing.Size(26, 19)
        Me.ta_26.TabIndex = 117
        '
        'ims_12
        '
        Me.ims_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_12.ForeColor = System.Drawing.Color.White
        Me.ims_12.Location = New System.Drawing.Point(182, 334)
        Me.ims_12.Name = "ims_12"
        Me.ims_12.Size = New System.Drawing.Size(87, 20)
        Me.ims_12.TabIndex = 90
        Me.ims_12.Text = "0"
        '
        'ta_25
        '
        Me.ta_25.BackColor = System.Drawing.Color.White
        Me.ta_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_25.Location = New System.Drawing.Point(347, 287)
        Me.ta_25.Name = "ta_25"
        Me.ta_25.Size = New System.Drawing.Size(26, 19)
        Me.ta_25.TabIndex = 116
        '
        'ims_13
        '
        Me.ims_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_13.ForeColor = System.Drawing.Color.White
        Me.ims_13.Location = New System.Drawing.Point(182, 358)
        Me.ims_13.Name = "ims_13"
        Me.ims_13.Size = New System.Drawing.Size(87, 20)
        Me.ims_13.TabIndex = 91
        Me.ims_13.Text = "0"
        '
        'ta_24
        '
        Me.ta_24.BackColor = System.Drawing.Color.White
        Me.ta_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_24.Location = New System.Drawing.Point(347, 263)
        Me.ta_24.Name = "ta_24"
        Me.ta_24.Size = New System.Drawing.Size(26, 19)
        Me.ta_24.TabIndex = 115
        '
        'ims_14
        '
        Me.ims_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_14.ForeColor = System.Drawing.Color.White
        Me.ims_14.Location = New System.Drawing.Point(182, 382)
        Me.ims_14.Name = "ims_14"
        Me.ims_14.Size = New System.Drawing.Size(87, 20)
        Me.ims_14.TabIndex = 92
        Me.ims_14.Text = "0"
        '
        'ta_23
        '
        Me.ta_23.BackColor = System.Drawing.Color.White
        Me.ta_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_23.Location = New System.Drawing.Point(347, 239)
        Me.ta_23.Name = "ta_23"
        Me.ta_23.Size = New System.Drawing.Size(26, 19)
        Me.ta_23.TabIndex = 114
        '
        'ims_15
        '
        Me.ims_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_15.ForeColor = System.Drawing.Color.White
        Me.ims_15.Location = New System.Drawing.Point(182, 405)
        Me.ims_15.Name = "ims_15"
        Me.ims_15.Size = New System.Drawing.Size(87, 20)
        Me.ims_15.TabIndex = 93
        Me.ims_15.Text = "0"
        '
        'ta_22
        '
        Me.ta_22.BackColor = System.Drawing.Color.White
        Me.ta_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_22.Location = New System.Drawing.Point(347, 214)
        Me.ta_22.Name = "ta_22"
        Me.ta_22.Size = New System.Drawing.Size(26, 19)
        Me.ta_22.TabIndex = 113
        '
        'ims_11
        '
        Me.ims_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_11.ForeColor = System.Drawing.Color.White
        Me.ims_11.Location = New System.Drawing.Point(182, 310)
        Me.ims_11.Name = "ims_11"
        Me.ims_11.Size = New System.Drawing.Size(54, 20)
        Me.ims_11.TabIndex = 94
        Me.ims_11.Text = "0"
        '
        'ta_21
        '
        Me.ta_21.BackColor = System.Drawing.Color.White
        Me.ta_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_21.Location = New System.Drawing.Point(347, 190)
        Me.ta_21.Name = "ta_21"
        Me.ta_21.Size = New System.Drawing.Size(26, 19)
        Me.ta_21.TabIndex = 112
        '
        'ta_20
        '
        Me.ta_20.BackColor = System.Drawing.Color.White
        Me.ta_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_20.Location = New System.Drawing.Point(347, 166)
        Me.ta_20.Name = "ta_20"
        Me.ta_20.Size = New System.Drawing.Size(26, 19)
        Me.ta_20.TabIndex = 111
        '
        'ta_19
        '
        Me.ta_19.BackColor = System.Drawing.Color.White
        Me.ta_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_19.Location = New System.Drawing.Point(347, 142)
        Me.ta_19.Name = "ta_19"
        Me.ta_19.Size = New System.Drawing.Size(26, 19)
        Me.ta_19.TabIndex = 110
        '
        'ta_18
        '
        Me.ta_18.BackColor = System.Drawing.Color.White
        Me.ta_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_18.Location = New System.Drawing.Point(347, 119)
        Me.ta_18.Name = "ta_18"
        Me.ta_18.Size = New System.Drawing.Size(26, 19)
        Me.ta_18.TabIndex = 109
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.White
        Me.Label66.Location = New System.Drawing.Point(18, 70)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(100, 20)
        Me.Label66.TabIndex = 31
        Me.Label66.Text = "Timer 1"
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.White
        Me.Label65.Location = New System.Drawing.Point(18, 94)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(100, 20)
        Me.Label65.TabIndex = 32
        Me.Label65.Text = "Timer 2"
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.White
        Me.Label64.Location = New System.Drawing.Point(18, 118)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(100, 20)
        Me.Label64.TabIndex = 33
        Me.Label64.Text = "Timer 3"
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(18, 141)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(100, 20)
        Me.Label63.TabIndex = 34
        Me.Label63.Text = "Timer 4"
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(18, 165)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(100, 20)
        Me.Label62.TabIndex = 35
        Me.Label62.Text = "Timer 5"
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(18, 189)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(100, 20)
        Me.Label61.TabIndex = 36
        Me.Label61.Text = "Timer 6"
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.White
        Me.Label60.Location = New System.Drawing.Point(18, 213)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(100, 20)
        Me.Label60.TabIndex = 37
        Me.Label60.Text = "Timer 7"
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.White
        Me.Label59.Location = New System.Drawing.Point(18, 238)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(100, 20)
        Me.Label59.TabIndex = 38
        Me.Label59.Text = "Timer 8"
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.White
        Me.Label58.Location = New System.Drawing.Point(18, 262)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(100, 20)
        Me.Label58.TabIndex = 39
        Me.Label58.Text = "Timer 9"
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.White
        Me.Label57.Location = New System.Drawing.Point(18, 286)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(100, 20)
        Me.Label57.TabIndex = 40
        Me.Label57.Text = "Timer 10"
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.White
        Me.Label56.Location = New System.Drawing.Point(18, 334)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(100, 20)
        Me.Label56.TabIndex = 41
        Me.Label56.Text = "Timer 12"
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.White
        Me.Label55.Location = New System.Drawing.Point(18, 358)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(100, 20)
        Me.Label55.TabIndex = 42
        Me.Label55.Text = "Timer 13"
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.White
        Me.Label54.Location = New System.Drawing.Point(18, 382)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(100, 20)
        Me.Label54.TabIndex = 43
        Me.Label54.Text = "Timer 14"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(18, 310)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(67, 20)
        Me.Label52.TabIndex = 60
        Me.Label52.Text = "Timer 11"
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Location = New System.Drawing.Point(18, 408)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(100, 20)
        Me.Label53.TabIndex = 44
        Me.Label53.Text = "Timer 15"
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.White
        Me.Label72.Location = New System.Drawing.Point(279, 406)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(100, 20)
        Me.Label72.TabIndex = 175
        Me.Label72.Text = "Timer 30"
        '
        'Label105
        '
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.White
        Me.Label105.Location = New System.Drawing.Point(280, 94)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(100, 20)
        Me.Label105.TabIndex = 159
        Me.Label105.Text = "Timer 17"
        '
        'Label106
        '
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.White
        Me.Label106.Location = New System.Drawing.Point(280, 70)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(100, 20)
        Me.Label106.TabIndex = 158
        Me.Label106.Text = "Timer 16"
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.Location = New System.Drawing.Point(280, 358)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(67, 20)
        Me.Label88.TabIndex = 124
        Me.Label88.Text = "Timer 28"
        '
        'Label102
        '
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.White
        Me.Label102.Location = New System.Drawing.Point(280, 118)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(100, 20)
        Me.Label102.TabIndex = 95
        Me.Label102.Text = "Timer 18"
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.White
        Me.Label101.Location = New System.Drawing.Point(280, 141)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(100, 20)
        Me.Label101.TabIndex = 96
        Me.Label101.Text = "Timer 19"
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.White
        Me.Label100.Location = New System.Drawing.Point(280, 165)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(100, 20)
        Me.Label100.TabIndex = 97
        Me.Label100.Text = "Timer 20"
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.White
        Me.Label99.Location = New System.Drawing.Point(280, 189)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(100, 20)
        Me.Label99.TabIndex = 98
        Me.Label99.Text = "Timer 21"
        '
        'Label92
        '
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.White
        Me.Label92.Location = New System.Drawing.Point(279, 382)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(100, 20)
        Me.Label92.TabIndex = 105
        Me.Label92.Text = "Timer 29"
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.White
        Me.Label98.Location = New System.Drawing.Point(280, 213)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(100, 20)
        Me.Label98.TabIndex = 99
        Me.Label98.Text = "Timer 22"
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.White
        Me.Label93.Location = New System.Drawing.Point(280, 334)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(100, 20)
        Me.Label93.TabIndex = 104
        Me.Label93.Text = "Timer 27"
        '
        'Label97
        '
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.White
        Me.Label97.Location = New System.Drawing.Point(280, 238)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(100, 20)
        Me.Label97.TabIndex = 100
        Me.Label97.Text = "Timer 23"
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.White
        Me.Label94.Location = New System.Drawing.Point(280, 310)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(100, 20)
        Me.Label94.TabIndex = 103
        Me.Label94.Text = "Timer 26"
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.White
        Me.Label96.Location = New System.Drawing.Point(280, 262)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(100, 20)
        Me.Label96.TabIndex = 101
        Me.Label96.Text = "Timer 24"
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.White
        Me.Label95.Location = New System.Drawing.Point(280, 286)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(100, 20)
        Me.Label95.TabIndex = 102
        Me.Label95.Text = "Timer 25"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Button19)
        Me.TabPage4.Controls.Add(Me.ListBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(573, 484)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Avisos Bateria TAG RFID Activa"
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button19.Location = New System.Drawing.Point(480, 446)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(75, 23)
        Me.Button19.TabIndex = 3
        Me.Button19.Text = "Limpiar"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'ListBox7
        '
        Me.ListBox7.FormattingEnabled = True
        Me.ListBox7.Location = New System.Drawing.Point(7, 19)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(548, 420)
        Me.ListBox7.TabIndex = 2
        '
        'Timer_revision_timers
        '
        Me.Timer_revision_timers.Interval = 1000
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(526, 86)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(63, 23)
        Me.Button8.TabIndex = 437
        Me.Button8.Text = "Test"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'el_df
        '
        Me.el_df.AutoSize = True
        Me.el_df.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.el_df.Location = New System.Drawing.Point(713, 59)
        Me.el_df.Name = "el_df"
        Me.el_df.Size = New System.Drawing.Size(76, 24)
        Me.el_df.TabIndex = 438
        Me.el_df.Text = "Label71"
        Me.el_df.Visible = False
        '
        'Timer30
        '
        Me.Timer30.Interval = 1000
        '
        'Timer31
        '
        Me.Timer31.Interval = 1000
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.ar_err)
        Me.GroupBox6.Controls.Add(Me.Label75)
        Me.GroupBox6.Controls.Add(Me.ar_proce)
        Me.GroupBox6.Controls.Add(Me.ar_pendientes)
        Me.GroupBox6.Controls.Add(Me.Label73)
        Me.GroupBox6.Controls.Add(Me.Label71)
        Me.GroupBox6.ForeColor = System.Drawing.Color.White
        Me.GroupBox6.Location = New System.Drawing.Point(1059, 589)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(188, 89)
        Me.GroupBox6.TabIndex = 439
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Servidor de eventos"
        Me.GroupBox6.Visible = False
        '
        'ar_err
        '
        Me.ar_err.AutoSize = True
        Me.ar_err.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ar_err.Location = New System.Drawing.Point(107, 71)
        Me.ar_err.Name = "ar_err"
        Me.ar_err.Size = New System.Drawing.Size(10, 12)
        Me.ar_err.TabIndex = 5
        Me.ar_err.Text = "0"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(106, 53)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(52, 13)
        Me.Label75.TabIndex = 4
        Me.Label75.Text = "Erroneos:"
        '
        'ar_proce
        '
        Me.ar_proce.AutoSize = True
        Me.ar_proce.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ar_proce.Location = New System.Drawing.Point(10, 71)
        Me.ar_proce.Name = "ar_proce"
        Me.ar_proce.Size = New System.Drawing.Size(10, 12)
        Me.ar_proce.TabIndex = 3
        Me.ar_proce.Text = "0"
        '
        'ar_pendientes
        '
        Me.ar_pendientes.AutoSize = True
        Me.ar_pendientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ar_pendientes.Location = New System.Drawing.Point(10, 36)
        Me.ar_pendientes.Name = "ar_pendientes"
        Me.ar_pendientes.Size = New System.Drawing.Size(10, 12)
        Me.ar_pendientes.TabIndex = 2
        Me.ar_pendientes.Text = "0"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(9, 53)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(66, 13)
        Me.Label73.TabIndex = 1
        Me.Label73.Text = "Procesados:"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(9, 18)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(105, 13)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Eventos Pendientes:"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(591, 86)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(62, 23)
        Me.Button5.TabIndex = 440
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(659, 86)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(63, 23)
        Me.Button10.TabIndex = 436
        Me.Button10.Text = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Visible = False
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(727, 86)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(62, 23)
        Me.Button12.TabIndex = 441
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Visible = False
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(789, 87)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(59, 22)
        Me.Button13.TabIndex = 442
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Visible = False
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(851, 87)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(66, 23)
        Me.Button14.TabIndex = 443
        Me.Button14.Text = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.Visible = False
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(923, 87)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(75, 23)
        Me.Button15.TabIndex = 444
        Me.Button15.Text = "Button15"
        Me.Button15.UseVisualStyleBackColor = True
        Me.Button15.Visible = False
        '
        'simbolo_a
        '
        Me.simbolo_a.Location = New System.Drawing.Point(319, 8)
        Me.simbolo_a.Name = "simbolo_a"
        Me.simbolo_a.Size = New System.Drawing.Size(28, 20)
        Me.simbolo_a.TabIndex = 445
        Me.simbolo_a.Visible = False
        '
        'h_inicio_desde
        '
        Me.h_inicio_desde.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.h_inicio_desde.AutoSize = True
        Me.h_inicio_desde.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_inicio_desde.ForeColor = System.Drawing.Color.White
        Me.h_inicio_desde.Location = New System.Drawing.Point(1068, 682)
        Me.h_inicio_desde.Name = "h_inicio_desde"
        Me.h_inicio_desde.Size = New System.Drawing.Size(35, 12)
        Me.h_inicio_desde.TabIndex = 446
        Me.h_inicio_desde.Text = "Desde:"
        '
        'Timer32
        '
        Me.Timer32.Interval = 1000
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(811, 58)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(75, 23)
        Me.Button17.TabIndex = 449
        Me.Button17.Text = "Button17"
        Me.Button17.UseVisualStyleBackColor = True

    End Sub
End Class
