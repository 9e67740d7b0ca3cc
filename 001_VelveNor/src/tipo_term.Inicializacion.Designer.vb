Partial Class tipo_term
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.tt5 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ch5 = New System.Windows.Forms.CheckBox()
        Me.ch10 = New System.Windows.Forms.CheckBox()
        Me.tt10 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ch9 = New System.Windows.Forms.CheckBox()
        Me.ch8 = New System.Windows.Forms.CheckBox()
        Me.ch7 = New System.Windows.Forms.CheckBox()
        Me.ch6 = New System.Windows.Forms.CheckBox()
        Me.tt9 = New System.Windows.Forms.ComboBox()
        Me.tt8 = New System.Windows.Forms.ComboBox()
        Me.tt7 = New System.Windows.Forms.ComboBox()
        Me.tt6 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ch15 = New System.Windows.Forms.CheckBox()
        Me.tt15 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ch14 = New System.Windows.Forms.CheckBox()
        Me.ch13 = New System.Windows.Forms.CheckBox()
        Me.ch12 = New System.Windows.Forms.CheckBox()
        Me.ch11 = New System.Windows.Forms.CheckBox()
        Me.tt14 = New System.Windows.Forms.ComboBox()
        Me.tt13 = New System.Windows.Forms.ComboBox()
        Me.tt12 = New System.Windows.Forms.ComboBox()
        Me.tt11 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.rfact_15 = New System.Windows.Forms.CheckBox()
        Me.rfact_14 = New System.Windows.Forms.CheckBox()
        Me.rfact_13 = New System.Windows.Forms.CheckBox()
        Me.rfact_12 = New System.Windows.Forms.CheckBox()
        Me.rfact_11 = New System.Windows.Forms.CheckBox()
        Me.rfact_10 = New System.Windows.Forms.CheckBox()
        Me.rfact_9 = New System.Windows.Forms.CheckBox()
        Me.rfact_8 = New System.Windows.Forms.CheckBox()
        Me.rfact_7 = New System.Windows.Forms.CheckBox()
        Me.rfact_6 = New System.Windows.Forms.CheckBox()
        Me.rfact_5 = New System.Windows.Forms.CheckBox()
        Me.rfact_4 = New System.Windows.Forms.CheckBox()
        Me.rfact_3 = New System.Windows.Forms.CheckBox()
        Me.rfact_2 = New System.Windows.Forms.CheckBox()
        Me.rfact_1 = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.z_rfid_1 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_2 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_3 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_4 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_5 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_6 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_7 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_8 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_9 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_10 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_11 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_12 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_13 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_14 = New System.Windows.Forms.ComboBox()
        Me.z_rfid_15 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_1 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.IE_rfid_2 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_3 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_4 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_5 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_6 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_7 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_8 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_9 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_10 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_11 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_12 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_13 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_14 = New System.Windows.Forms.ComboBox()
        Me.IE_rfid_15 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.r_rfid_1 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_2 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_3 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_4 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_5 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_6 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_7 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_8 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_9 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_10 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_11 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_12 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_13 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_14 = New System.Windows.Forms.CheckBox()
        Me.r_rfid_15 = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.s_r_rfid_1 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_2 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_3 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_4 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_5 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_6 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_7 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_8 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_9 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_10 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_11 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_12 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_13 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_14 = New System.Windows.Forms.TextBox()
        Me.s_r_rfid_15 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.n_r_rfid_1 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_2 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_3 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_4 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_5 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_6 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_7 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_8 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_9 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_11 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_10 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_12 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_13 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_14 = New System.Windows.Forms.ComboBox()
        Me.n_r_rfid_15 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.ComboBox4.Location = New System.Drawing.Point(71, 124)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(159, 21)
        Me.ComboBox4.TabIndex = 35
        Me.ComboBox4.Text = "0.- Presencia y Acceso"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.ComboBox3.Location = New System.Drawing.Point(71, 97)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(159, 21)
        Me.ComboBox3.TabIndex = 34
        Me.ComboBox3.Text = "0.- Presencia y Acceso"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.ComboBox2.Location = New System.Drawing.Point(71, 70)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(159, 21)
        Me.ComboBox2.TabIndex = 33
        Me.ComboBox2.Text = "0.- Presencia y Acceso"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.ComboBox1.Location = New System.Drawing.Point(71, 43)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(159, 21)
        Me.ComboBox1.TabIndex = 32
        Me.ComboBox1.Text = "0.- Presencia y Acceso"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(83, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 13)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "Tipo"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(943, 467)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 30
        Me.Button2.Text = "Cerrar"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(59, 458)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(132, 32)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Guardar cambios"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(12, 124)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "4"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(12, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "3"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(12, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(12, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(2, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Terminal Nº"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(251, 47)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(153, 17)
        Me.CheckBox1.TabIndex = 36
        Me.CheckBox1.Text = "Convertir ( ontrack ) a HEX"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Location = New System.Drawing.Point(251, 72)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(153, 17)
        Me.CheckBox2.TabIndex = 37
        Me.CheckBox2.Text = "Convertir ( ontrack ) a HEX"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Location = New System.Drawing.Point(251, 99)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(153, 17)
        Me.CheckBox3.TabIndex = 38
        Me.CheckBox3.Text = "Convertir ( ontrack ) a HEX"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Location = New System.Drawing.Point(251, 126)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(153, 17)
        Me.CheckBox4.TabIndex = 39
        Me.CheckBox4.Text = "Convertir ( ontrack ) a HEX"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'tt5
        '
        Me.tt5.FormattingEnabled = True
        Me.tt5.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.tt5.Location = New System.Drawing.Point(71, 151)
        Me.tt5.Name = "tt5"
        Me.tt5.Size = New System.Drawing.Size(159, 21)
        Me.tt5.TabIndex = 41
        Me.tt5.Text = "0.- Presencia y Acceso"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "5"
        '
        'ch5
        '
        Me.ch5.AutoSize = True
        Me.ch5.BackColor = System.Drawing.Color.Transparent
        Me.ch5.Location = New System.Drawing.Point(251, 153)
        Me.ch5.Name = "ch5"
        Me.ch5.Size = New System.Drawing.Size(153, 17)
        Me.ch5.TabIndex = 42
        Me.ch5.Text = "Convertir ( ontrack ) a HEX"
        Me.ch5.UseVisualStyleBackColor = False
        '
        'ch10
        '
        Me.ch10.AutoSize = True
        Me.ch10.BackColor = System.Drawing.Color.Transparent
        Me.ch10.Location = New System.Drawing.Point(251, 288)
        Me.ch10.Name = "ch10"
        Me.ch10.Size = New System.Drawing.Size(153, 17)
        Me.ch10.TabIndex = 57
        Me.ch10.Text = "Convertir ( ontrack ) a HEX"
        Me.ch10.UseVisualStyleBackColor = False
        '
        'tt10
        '
        Me.tt10.FormattingEnabled = True
        Me.tt10.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.tt10.Location = New System.Drawing.Point(71, 286)
        Me.tt10.Name = "tt10"
        Me.tt10.Size = New System.Drawing.Size(159, 21)
        Me.tt10.TabIndex = 56
        Me.tt10.Text = "0.- Presencia y Acceso"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(12, 286)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "10"
        '
        'ch9
        '
        Me.ch9.AutoSize = True
        Me.ch9.BackColor = System.Drawing.Color.Transparent
        Me.ch9.Location = New System.Drawing.Point(251, 261)
        Me.ch9.Name = "ch9"
        Me.ch9.Size = New System.Drawing.Size(153, 17)
        Me.ch9.TabIndex = 54
        Me.ch9.Text = "Convertir ( ontrack ) a HEX"
        Me.ch9.UseVisualStyleBackColor = False
        '
        'ch8
        '
        Me.ch8.AutoSize = True
        Me.ch8.BackColor = System.Drawing.Color.Transparent
        Me.ch8.Location = New System.Drawing.Point(251, 234)
        Me.ch8.Name = "ch8"
        Me.ch8.Size = New System.Drawing.Size(153, 17)
        Me.ch8.TabIndex = 53
        Me.ch8.Text = "Convertir ( ontrack ) a HEX"
        Me.ch8.UseVisualStyleBackColor = False
        '
        'ch7
        '
        Me.ch7.AutoSize = True
        Me.ch7.BackColor = System.Drawing.Color.Transparent
        Me.ch7.Location = New System.Drawing.Point(251, 207)
        Me.ch7.Name = "ch7"
        Me.ch7.Size = New System.Drawing.Size(153, 17)
        Me.ch7.TabIndex = 52
        Me.ch7.Text = "Convertir ( ontrack ) a HEX"
        Me.ch7.UseVisualStyleBackColor = False
        '
        'ch6
        '
        Me.ch6.AutoSize = True
        Me.ch6.BackColor = System.Drawing.Color.Transparent
        Me.ch6.Location = New System.Drawing.Point(251, 181)
        Me.ch6.Name = "ch6"
        Me.ch6.Size = New System.Drawing.Size(153, 17)
        Me.ch6.TabIndex = 51
        Me.ch6.Text = "Convertir ( ontrack ) a HEX"
        Me.ch6.UseVisualStyleBackColor = False
        '
        'tt9
        '
        Me.tt9.FormattingEnabled = True
        Me.tt9.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.tt9.Location = New System.Drawing.Point(71, 259)
        Me.tt9.Name = "tt9"
        Me.tt9.Size = New System.Drawing.Size(159, 21)
        Me.tt9.TabIndex = 50
        Me.tt9.Text = "0.- Presencia y Acceso"
        '
        'tt8
        '
        Me.tt8.FormattingEnabled = True
        Me.tt8.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.tt8.Location = New System.Drawing.Point(71, 232)
        Me.tt8.Name = "tt8"
        Me.tt8.Size = New System.Drawing.Size(159, 21)
        Me.tt8.TabIndex = 49
        Me.tt8.Text = "0.- Presencia y Acceso"
        '
        'tt7
        '
        Me.tt7.FormattingEnabled = True
        Me.tt7.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.tt7.Location = New System.Drawing.Point(71, 205)
        Me.tt7.Name = "tt7"
        Me.tt7.Size = New System.Drawing.Size(159, 21)
        Me.tt7.TabIndex = 48
        Me.tt7.Text = "0.- Presencia y Acceso"
        '
        'tt6
        '
        Me.tt6.FormattingEnabled = True
        Me.tt6.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.tt6.Location = New System.Drawing.Point(71, 178)
        Me.tt6.Name = "tt6"
        Me.tt6.Size = New System.Drawing.Size(159, 21)
        Me.tt6.TabIndex = 47
        Me.tt6.Text = "0.- Presencia y Acceso"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 259)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "9"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(12, 232)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "8"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(12, 205)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "7"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(12, 178)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "6"
        '
        'ch15
        '
        Me.ch15.AutoSize = True
        Me.ch15.BackColor = System.Drawing.Color.Transparent
        Me.ch15.Location = New System.Drawing.Point(250, 423)
        Me.ch15.Name = "ch15"
        Me.ch15.Size = New System.Drawing.Size(153, 17)
        Me.ch15.TabIndex = 72
        Me.ch15.Text = "Convertir ( ontrack ) a HEX"
        Me.ch15.UseVisualStyleBackColor = False
        '
        'tt15
        '
        Me.tt15.FormattingEnabled = True
        Me.tt15.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.tt15.Location = New System.Drawing.Point(71, 421)
        Me.tt15.Name = "tt15"
        Me.tt15.Size = New System.Drawing.Size(159, 21)
        Me.tt15.TabIndex = 71
        Me.tt15.Text = "0.- Presencia y Acceso"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(12, 421)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 13)
        Me.Label13.TabIndex = 70
        Me.Label13.Text = "15"
        '
        'ch14
        '
        Me.ch14.AutoSize = True
        Me.ch14.BackColor = System.Drawing.Color.Transparent
        Me.ch14.Location = New System.Drawing.Point(251, 396)
        Me.ch14.Name = "ch14"
        Me.ch14.Size = New System.Drawing.Size(153, 17)
        Me.ch14.TabIndex = 69
        Me.ch14.Text = "Convertir ( ontrack ) a HEX"
        Me.ch14.UseVisualStyleBackColor = False
        '
        'ch13
        '
        Me.ch13.AutoSize = True
        Me.ch13.BackColor = System.Drawing.Color.Transparent
        Me.ch13.Location = New System.Drawing.Point(251, 369)
        Me.ch13.Name = "ch13"
        Me.ch13.Size = New System.Drawing.Size(153, 17)
        Me.ch13.TabIndex = 68
        Me.ch13.Text = "Convertir ( ontrack ) a HEX"
        Me.ch13.UseVisualStyleBackColor = False
        '
        'ch12
        '
        Me.ch12.AutoSize = True
        Me.ch12.BackColor = System.Drawing.Color.Transparent
        Me.ch12.Location = New System.Drawing.Point(251, 342)
        Me.ch12.Name = "ch12"
        Me.ch12.Size = New System.Drawing.Size(153, 17)
        Me.ch12.TabIndex = 67
        Me.ch12.Text = "Convertir ( ontrack ) a HEX"
        Me.ch12.UseVisualStyleBackColor = False
        '
        'ch11
        '
        Me.ch11.AutoSize = True
        Me.ch11.BackColor = System.Drawing.Color.Transparent
        Me.ch11.Location = New System.Drawing.Point(251, 317)
        Me.ch11.Name = "ch11"
        Me.ch11.Size = New System.Drawing.Size(153, 17)
        Me.ch11.TabIndex = 66
        Me.ch11.Text = "Convertir ( ontrack ) a HEX"
        Me.ch11.UseVisualStyleBackColor = False
        '
        'tt14
        '
        Me.tt14.FormattingEnabled = True
        Me.tt14.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.tt14.Location = New System.Drawing.Point(71, 394)
        Me.tt14.Name = "tt14"
        Me.tt14.Size = New System.Drawing.Size(159, 21)
        Me.tt14.TabIndex = 65
        Me.tt14.Text = "0.- Presencia y Acceso"
        '
        'tt13
        '
        Me.tt13.FormattingEnabled = True
        Me.tt13.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.tt13.Location = New System.Drawing.Point(71, 367)
        Me.tt13.Name = "tt13"
        Me.tt13.Size = New System.Drawing.Size(159, 21)
        Me.tt13.TabIndex = 64
        Me.tt13.Text = "0.- Presencia y Acceso"
        '
        'tt12
        '
        Me.tt12.FormattingEnabled = True
        Me.tt12.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.tt12.Location = New System.Drawing.Point(71, 340)
        Me.tt12.Name = "tt12"
        Me.tt12.Size = New System.Drawing.Size(159, 21)
        Me.tt12.TabIndex = 63
        Me.tt12.Text = "0.- Presencia y Acceso"
        '
        'tt11
        '
        Me.tt11.FormattingEnabled = True
        Me.tt11.Items.AddRange(New Object() {"0 .- Presencia y Acceso", "1.- Acceso", "2.- Acceso + Auto-Fichaje"})
        Me.tt11.Location = New System.Drawing.Point(71, 313)
        Me.tt11.Name = "tt11"
        Me.tt11.Size = New System.Drawing.Size(159, 21)
        Me.tt11.TabIndex = 62
        Me.tt11.Text = "0.- Presencia y Acceso"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(12, 394)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 13)
        Me.Label14.TabIndex = 61
        Me.Label14.Text = "14"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(12, 367)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 13)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "13"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(12, 340)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 13)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "12"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(12, 313)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(19, 13)
        Me.Label17.TabIndex = 58
        Me.Label17.Text = "11"
        '
        'rfact_15
        '
        Me.rfact_15.AutoSize = True
        Me.rfact_15.BackColor = System.Drawing.Color.Transparent
        Me.rfact_15.Location = New System.Drawing.Point(427, 423)
        Me.rfact_15.Name = "rfact_15"
        Me.rfact_15.Size = New System.Drawing.Size(117, 17)
        Me.rfact_15.TabIndex = 87
        Me.rfact_15.Text = "Lector RFID Activa"
        Me.rfact_15.UseVisualStyleBackColor = False
        '
        'rfact_14
        '
        Me.rfact_14.AutoSize = True
        Me.rfact_14.BackColor = System.Drawing.Color.Transparent
        Me.rfact_14.Location = New System.Drawing.Point(427, 396)
        Me.rfact_14.Name = "rfact_14"
        Me.rfact_14.Size = New System.Drawing.Size(117, 17)
        Me.rfact_14.TabIndex = 86
        Me.rfact_14.Text = "Lector RFID Activa"
        Me.rfact_14.UseVisualStyleBackColor = False
        '
        'rfact_13
        '
        Me.rfact_13.AutoSize = True
        Me.rfact_13.BackColor = System.Drawing.Color.Transparent
        Me.rfact_13.Location = New System.Drawing.Point(427, 369)
        Me.rfact_13.Name = "rfact_13"
        Me.rfact_13.Size = New System.Drawing.Size(117, 17)
        Me.rfact_13.TabIndex = 85
        Me.rfact_13.Text = "Lector RFID Activa"
        Me.rfact_13.UseVisualStyleBackColor = False
        '
        'rfact_12
        '
        Me.rfact_12.AutoSize = True
        Me.rfact_12.BackColor = System.Drawing.Color.Transparent
        Me.rfact_12.Location = New System.Drawing.Point(427, 342)
        Me.rfact_12.Name = "rfact_12"
        Me.rfact_12.Size = New System.Drawing.Size(117, 17)
        Me.rfact_12.TabIndex = 84
        Me.rfact_12.Text = "Lector RFID Activa"
        Me.rfact_12.UseVisualStyleBackColor = False
        '
        'rfact_11
        '
        Me.rfact_11.AutoSize = True
        Me.rfact_11.BackColor = System.Drawing.Color.Transparent
        Me.rfact_11.Location = New System.Drawing.Point(427, 317)
        Me.rfact_11.Name = "rfact_11"
        Me.rfact_11.Size = New System.Drawing.Size(117, 17)
        Me.rfact_11.TabIndex = 83
        Me.rfact_11.Text = "Lector RFID Activa"
        Me.rfact_11.UseVisualStyleBackColor = False
        '
        'rfact_10
        '
        Me.rfact_10.AutoSize = True
        Me.rfact_10.BackColor = System.Drawing.Color.Transparent
        Me.rfact_10.Location = New System.Drawing.Point(427, 288)
        Me.rfact_10.Name = "rfact_10"
        Me.rfact_10.Size = New System.Drawing.Size(117, 17)
        Me.rfact_10.TabIndex = 82
        Me.rfact_10.Text = "Lector RFID Activa"
        Me.rfact_10.UseVisualStyleBackColor = False
        '
        'rfact_9
        '
        Me.rfact_9.AutoSize = True
        Me.rfact_9.BackColor = System.Drawing.Color.Transparent
        Me.rfact_9.Location = New System.Drawing.Point(427, 261)
        Me.rfact_9.Name = "rfact_9"
        Me.rfact_9.Size = New System.Drawing.Size(117, 17)
        Me.rfact_9.TabIndex = 81
        Me.rfact_9.Text = "Lector RFID Activa"
        Me.rfact_9.UseVisualStyleBackColor = False
        '
        'rfact_8
        '
        Me.rfact_8.AutoSize = True
        Me.rfact_8.BackColor = System.Drawing.Color.Transparent
        Me.rfact_8.Location = New System.Drawing.Point(427, 234)
        Me.rfact_8.Name = "rfact_8"
        Me.rfact_8.Size = New System.Drawing.Size(117, 17)
        Me.rfact_8.TabIndex = 80
        Me.rfact_8.Text = "Lector RFID Activa"
        Me.rfact_8.UseVisualStyleBackColor = False
        '
        'rfact_7
        '
        Me.rfact_7.AutoSize = True
        Me.rfact_7.BackColor = System.Drawing.Color.Transparent
        Me.rfact_7.Location = New System.Drawing.Point(427, 207)
        Me.rfact_7.Name = "rfact_7"
        Me.rfact_7.Size = New System.Drawing.Size(117, 17)
        Me.rfact_7.TabIndex = 79
        Me.rfact_7.Text = "Lector RFID Activa"
        Me.rfact_7.UseVisualStyleBackColor = False
        '
        'rfact_6
        '
        Me.rfact_6.AutoSize = True
        Me.rfact_6.BackColor = System.Drawing.Color.Transparent
        Me.rfact_6.Location = New System.Drawing.Point(427, 181)
        Me.rfact_6.Name = "rfact_6"
        Me.rfact_6.Size = New System.Drawing.Size(117, 17)
        Me.rfact_6.TabIndex = 78
        Me.rfact_6.Text = "Lector RFID Activa"
        Me.rfact_6.UseVisualStyleBackColor = False
        '
        'rfact_5
        '
        Me.rfact_5.AutoSize = True
        Me.rfact_5.BackColor = System.Drawing.Color.Transparent
        Me.rfact_5.Location = New System.Drawing.Point(427, 153)
        Me.rfact_5.Name = "rfact_5"
        Me.rfact_5.Size = New System.Drawing.Size(117, 17)
        Me.rfact_5.TabIndex = 77
        Me.rfact_5.Text = "Lector RFID Activa"
        Me.rfact_5.UseVisualStyleBackColor = False
        '
        'rfact_4
        '
        Me.rfact_4.AutoSize = True
        Me.rfact_4.BackColor = System.Drawing.Color.Transparent
        Me.rfact_4.Location = New System.Drawing.Point(427, 126)
        Me.rfact_4.Name = "rfact_4"
        Me.rfact_4.Size = New System.Drawing.Size(117, 17)
        Me.rfact_4.TabIndex = 76
        Me.rfact_4.Text = "Lector RFID Activa"
        Me.rfact_4.UseVisualStyleBackColor = False
        '
        'rfact_3
        '
        Me.rfact_3.AutoSize = True
        Me.rfact_3.BackColor = System.Drawing.Color.Transparent
        Me.rfact_3.Location = New System.Drawing.Point(427, 99)
        Me.rfact_3.Name = "rfact_3"
        Me.rfact_3.Size = New System.Drawing.Size(117, 17)
        Me.rfact_3.TabIndex = 75
        Me.rfact_3.Text = "Lector RFID Activa"
        Me.rfact_3.UseVisualStyleBackColor = False
        '
        'rfact_2
        '
        Me.rfact_2.AutoSize = True
        Me.rfact_2.BackColor = System.Drawing.Color.Transparent
        Me.rfact_2.Location = New System.Drawing.Point(427, 72)
        Me.rfact_2.Name = "rfact_2"
        Me.rfact_2.Size = New System.Drawing.Size(117, 17)
        Me.rfact_2.TabIndex = 74
        Me.rfact_2.Text = "Lector RFID Activa"
        Me.rfact_2.UseVisualStyleBackColor = False
        '
        'rfact_1
        '
        Me.rfact_1.AutoSize = True
        Me.rfact_1.BackColor = System.Drawing.Color.Transparent
        Me.rfact_1.Location = New System.Drawing.Point(427, 47)
        Me.rfact_1.Name = "rfact_1"
        Me.rfact_1.Size = New System.Drawing.Size(117, 17)
        Me.rfact_1.TabIndex = 73
        Me.rfact_1.Text = "Lector RFID Activa"
        Me.rfact_1.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(34, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 13)
        Me.Label18.TabIndex = 88
        Me.Label18.Text = "Zona"
        '
        'z_rfid_1
        '
        Me.z_rfid_1.FormattingEnabled = True
        Me.z_rfid_1.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_1.Location = New System.Drawing.Point(16, 39)
        Me.z_rfid_1.Name = "z_rfid_1"
        Me.z_rfid_1.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_1.TabIndex = 89
        Me.z_rfid_1.Text = "Sin zona"
        '
        'z_rfid_2
        '
        Me.z_rfid_2.FormattingEnabled = True
        Me.z_rfid_2.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_2.Location = New System.Drawing.Point(16, 65)
        Me.z_rfid_2.Name = "z_rfid_2"
        Me.z_rfid_2.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_2.TabIndex = 90
        Me.z_rfid_2.Text = "Sin zona"
        '
        'z_rfid_3
        '
        Me.z_rfid_3.FormattingEnabled = True
        Me.z_rfid_3.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_3.Location = New System.Drawing.Point(16, 90)
        Me.z_rfid_3.Name = "z_rfid_3"
        Me.z_rfid_3.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_3.TabIndex = 91
        Me.z_rfid_3.Text = "Sin zona"
        '
        'z_rfid_4
        '
        Me.z_rfid_4.FormattingEnabled = True
        Me.z_rfid_4.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_4.Location = New System.Drawing.Point(16, 119)
        Me.z_rfid_4.Name = "z_rfid_4"
        Me.z_rfid_4.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_4.TabIndex = 92
        Me.z_rfid_4.Text = "Sin zona"
        '
        'z_rfid_5
        '
        Me.z_rfid_5.FormattingEnabled = True
        Me.z_rfid_5.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_5.Location = New System.Drawing.Point(16, 146)
        Me.z_rfid_5.Name = "z_rfid_5"
        Me.z_rfid_5.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_5.TabIndex = 93
        Me.z_rfid_5.Text = "Sin zona"
        '
        'z_rfid_6
        '
        Me.z_rfid_6.FormattingEnabled = True
        Me.z_rfid_6.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_6.Location = New System.Drawing.Point(16, 173)
        Me.z_rfid_6.Name = "z_rfid_6"
        Me.z_rfid_6.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_6.TabIndex = 94
        Me.z_rfid_6.Text = "Sin zona"
        '
        'z_rfid_7
        '
        Me.z_rfid_7.FormattingEnabled = True
        Me.z_rfid_7.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_7.Location = New System.Drawing.Point(16, 200)
        Me.z_rfid_7.Name = "z_rfid_7"
        Me.z_rfid_7.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_7.TabIndex = 95
        Me.z_rfid_7.Text = "Sin zona"
        '
        'z_rfid_8
        '
        Me.z_rfid_8.FormattingEnabled = True
        Me.z_rfid_8.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_8.Location = New System.Drawing.Point(16, 227)
        Me.z_rfid_8.Name = "z_rfid_8"
        Me.z_rfid_8.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_8.TabIndex = 96
        Me.z_rfid_8.Text = "Sin zona"
        '
        'z_rfid_9
        '
        Me.z_rfid_9.FormattingEnabled = True
        Me.z_rfid_9.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_9.Location = New System.Drawing.Point(16, 254)
        Me.z_rfid_9.Name = "z_rfid_9"
        Me.z_rfid_9.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_9.TabIndex = 97
        Me.z_rfid_9.Text = "Sin zona"
        '
        'z_rfid_10
        '
        Me.z_rfid_10.FormattingEnabled = True
        Me.z_rfid_10.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_10.Location = New System.Drawing.Point(16, 281)
        Me.z_rfid_10.Name = "z_rfid_10"
        Me.z_rfid_10.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_10.TabIndex = 98
        Me.z_rfid_10.Text = "Sin zona"
        '
        'z_rfid_11
        '
        Me.z_rfid_11.FormattingEnabled = True
        Me.z_rfid_11.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_11.Location = New System.Drawing.Point(16, 308)
        Me.z_rfid_11.Name = "z_rfid_11"
        Me.z_rfid_11.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_11.TabIndex = 99
        Me.z_rfid_11.Text = "Sin zona"
        '
        'z_rfid_12
        '
        Me.z_rfid_12.FormattingEnabled = True
        Me.z_rfid_12.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_12.Location = New System.Drawing.Point(16, 335)
        Me.z_rfid_12.Name = "z_rfid_12"
        Me.z_rfid_12.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_12.TabIndex = 100
        Me.z_rfid_12.Text = "Sin zona"
        '
        'z_rfid_13
        '
        Me.z_rfid_13.FormattingEnabled = True
        Me.z_rfid_13.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_13.Location = New System.Drawing.Point(16, 365)
        Me.z_rfid_13.Name = "z_rfid_13"
        Me.z_rfid_13.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_13.TabIndex = 101
        Me.z_rfid_13.Text = "Sin zona"
        '
        'z_rfid_14
        '
        Me.z_rfid_14.FormattingEnabled = True
        Me.z_rfid_14.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_14.Location = New System.Drawing.Point(16, 392)
        Me.z_rfid_14.Name = "z_rfid_14"
        Me.z_rfid_14.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_14.TabIndex = 101
        Me.z_rfid_14.Text = "Sin zona"
        '
        'z_rfid_15
        '
        Me.z_rfid_15.FormattingEnabled = True
        Me.z_rfid_15.Items.AddRange(New Object() {"Sin zona", "Zona 1", "Zona 2", "Zona 3", "Zona 4"})
        Me.z_rfid_15.Location = New System.Drawing.Point(16, 419)
        Me.z_rfid_15.Name = "z_rfid_15"
        Me.z_rfid_15.Size = New System.Drawing.Size(121, 21)
        Me.z_rfid_15.TabIndex = 102
        Me.z_rfid_15.Text = "Sin zona"
        '
        'IE_rfid_1
        '
        Me.IE_rfid_1.FormattingEnabled = True
        Me.IE_rfid_1.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_1.Location = New System.Drawing.Point(160, 39)
        Me.IE_rfid_1.Name = "IE_rfid_1"
        Me.IE_rfid_1.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_1.TabIndex = 103
        Me.IE_rfid_1.Text = "Sin definir"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(171, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 13)
        Me.Label19.TabIndex = 104
        Me.Label19.Text = "Interior / Exterior"
        '
        'IE_rfid_2
        '
        Me.IE_rfid_2.FormattingEnabled = True
        Me.IE_rfid_2.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_2.Location = New System.Drawing.Point(160, 65)
        Me.IE_rfid_2.Name = "IE_rfid_2"
        Me.IE_rfid_2.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_2.TabIndex = 105
        Me.IE_rfid_2.Text = "Sin definir"
        '
        'IE_rfid_3
        '
        Me.IE_rfid_3.FormattingEnabled = True
        Me.IE_rfid_3.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_3.Location = New System.Drawing.Point(160, 90)
        Me.IE_rfid_3.Name = "IE_rfid_3"
        Me.IE_rfid_3.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_3.TabIndex = 106
        Me.IE_rfid_3.Text = "Sin definir"
        '
        'IE_rfid_4
        '
        Me.IE_rfid_4.FormattingEnabled = True
        Me.IE_rfid_4.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_4.Location = New System.Drawing.Point(160, 119)
        Me.IE_rfid_4.Name = "IE_rfid_4"
        Me.IE_rfid_4.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_4.TabIndex = 107
        Me.IE_rfid_4.Text = "Sin definir"
        '
        'IE_rfid_5
        '
        Me.IE_rfid_5.FormattingEnabled = True
        Me.IE_rfid_5.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_5.Location = New System.Drawing.Point(160, 146)
        Me.IE_rfid_5.Name = "IE_rfid_5"
        Me.IE_rfid_5.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_5.TabIndex = 108
        Me.IE_rfid_5.Text = "Sin definir"
        '
        'IE_rfid_6
        '
        Me.IE_rfid_6.FormattingEnabled = True
        Me.IE_rfid_6.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_6.Location = New System.Drawing.Point(160, 173)
        Me.IE_rfid_6.Name = "IE_rfid_6"
        Me.IE_rfid_6.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_6.TabIndex = 109
        Me.IE_rfid_6.Text = "Sin definir"
        '
        'IE_rfid_7
        '
        Me.IE_rfid_7.FormattingEnabled = True
        Me.IE_rfid_7.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_7.Location = New System.Drawing.Point(160, 200)
        Me.IE_rfid_7.Name = "IE_rfid_7"
        Me.IE_rfid_7.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_7.TabIndex = 110
        Me.IE_rfid_7.Text = "Sin definir"
        '
        'IE_rfid_8
        '
        Me.IE_rfid_8.FormattingEnabled = True
        Me.IE_rfid_8.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_8.Location = New System.Drawing.Point(160, 227)
        Me.IE_rfid_8.Name = "IE_rfid_8"
        Me.IE_rfid_8.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_8.TabIndex = 111
        Me.IE_rfid_8.Text = "Sin definir"
        '
        'IE_rfid_9
        '
        Me.IE_rfid_9.FormattingEnabled = True
        Me.IE_rfid_9.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_9.Location = New System.Drawing.Point(160, 254)
        Me.IE_rfid_9.Name = "IE_rfid_9"
        Me.IE_rfid_9.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_9.TabIndex = 112
        Me.IE_rfid_9.Text = "Sin definir"
        '
        'IE_rfid_10
        '
        Me.IE_rfid_10.FormattingEnabled = True
        Me.IE_rfid_10.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_10.Location = New System.Drawing.Point(160, 281)
        Me.IE_rfid_10.Name = "IE_rfid_10"
        Me.IE_rfid_10.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_10.TabIndex = 113
        Me.IE_rfid_10.Text = "Sin definir"
        '
        'IE_rfid_11
        '
        Me.IE_rfid_11.FormattingEnabled = True
        Me.IE_rfid_11.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_11.Location = New System.Drawing.Point(160, 308)
        Me.IE_rfid_11.Name = "IE_rfid_11"
        Me.IE_rfid_11.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_11.TabIndex = 114
        Me.IE_rfid_11.Text = "Sin definir"
        '
        'IE_rfid_12
        '
        Me.IE_rfid_12.FormattingEnabled = True
        Me.IE_rfid_12.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_12.Location = New System.Drawing.Point(160, 335)
        Me.IE_rfid_12.Name = "IE_rfid_12"
        Me.IE_rfid_12.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_12.TabIndex = 115
        Me.IE_rfid_12.Text = "Sin definir"
        '
        'IE_rfid_13
        '
        Me.IE_rfid_13.FormattingEnabled = True
        Me.IE_rfid_13.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_13.Location = New System.Drawing.Point(160, 362)
        Me.IE_rfid_13.Name = "IE_rfid_13"
        Me.IE_rfid_13.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_13.TabIndex = 116
        Me.IE_rfid_13.Text = "Sin definir"
        '
        'IE_rfid_14
        '
        Me.IE_rfid_14.FormattingEnabled = True
        Me.IE_rfid_14.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_14.Location = New System.Drawing.Point(160, 389)
        Me.IE_rfid_14.Name = "IE_rfid_14"
        Me.IE_rfid_14.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_14.TabIndex = 117
        Me.IE_rfid_14.Text = "Sin definir"
        '
        'IE_rfid_15
        '
        Me.IE_rfid_15.FormattingEnabled = True
        Me.IE_rfid_15.Items.AddRange(New Object() {"Sin definir", "Interior", "Exterior"})
        Me.IE_rfid_15.Location = New System.Drawing.Point(160, 416)
        Me.IE_rfid_15.Name = "IE_rfid_15"
        Me.IE_rfid_15.Size = New System.Drawing.Size(121, 21)
        Me.IE_rfid_15.TabIndex = 118
        Me.IE_rfid_15.Text = "Sin definir"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(295, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 13)
        Me.Label20.TabIndex = 119
        Me.Label20.Text = "Cerrar Relé"
        '
        'r_rfid_1
        '
        Me.r_rfid_1.AutoSize = True
        Me.r_rfid_1.Location = New System.Drawing.Point(307, 41)
        Me.r_rfid_1.Name = "r_rfid_1"
        Me.r_rfid_1.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_1.TabIndex = 120
        Me.r_rfid_1.Text = "Si"
        Me.r_rfid_1.UseVisualStyleBackColor = True
        '
        'r_rfid_2
        '
        Me.r_rfid_2.AutoSize = True
        Me.r_rfid_2.Location = New System.Drawing.Point(307, 67)
        Me.r_rfid_2.Name = "r_rfid_2"
        Me.r_rfid_2.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_2.TabIndex = 121
        Me.r_rfid_2.Text = "Si"
        Me.r_rfid_2.UseVisualStyleBackColor = True
        '
        'r_rfid_3
        '
        Me.r_rfid_3.AutoSize = True
        Me.r_rfid_3.Location = New System.Drawing.Point(307, 92)
        Me.r_rfid_3.Name = "r_rfid_3"
        Me.r_rfid_3.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_3.TabIndex = 122
        Me.r_rfid_3.Text = "Si"
        Me.r_rfid_3.UseVisualStyleBackColor = True
        '
        'r_rfid_4
        '
        Me.r_rfid_4.AutoSize = True
        Me.r_rfid_4.Location = New System.Drawing.Point(307, 119)
        Me.r_rfid_4.Name = "r_rfid_4"
        Me.r_rfid_4.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_4.TabIndex = 123
        Me.r_rfid_4.Text = "Si"
        Me.r_rfid_4.UseVisualStyleBackColor = True
        '
        'r_rfid_5
        '
        Me.r_rfid_5.AutoSize = True
        Me.r_rfid_5.Location = New System.Drawing.Point(307, 148)
        Me.r_rfid_5.Name = "r_rfid_5"
        Me.r_rfid_5.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_5.TabIndex = 124
        Me.r_rfid_5.Text = "Si"
        Me.r_rfid_5.UseVisualStyleBackColor = True
        '
        'r_rfid_6
        '
        Me.r_rfid_6.AutoSize = True
        Me.r_rfid_6.Location = New System.Drawing.Point(307, 175)
        Me.r_rfid_6.Name = "r_rfid_6"
        Me.r_rfid_6.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_6.TabIndex = 125
        Me.r_rfid_6.Text = "Si"
        Me.r_rfid_6.UseVisualStyleBackColor = True
        '
        'r_rfid_7
        '
        Me.r_rfid_7.AutoSize = True
        Me.r_rfid_7.Location = New System.Drawing.Point(307, 202)
        Me.r_rfid_7.Name = "r_rfid_7"
        Me.r_rfid_7.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_7.TabIndex = 126
        Me.r_rfid_7.Text = "Si"
        Me.r_rfid_7.UseVisualStyleBackColor = True
        '
        'r_rfid_8
        '
        Me.r_rfid_8.AutoSize = True
        Me.r_rfid_8.Location = New System.Drawing.Point(307, 229)
        Me.r_rfid_8.Name = "r_rfid_8"
        Me.r_rfid_8.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_8.TabIndex = 127
        Me.r_rfid_8.Text = "Si"
        Me.r_rfid_8.UseVisualStyleBackColor = True
        '
        'r_rfid_9
        '
        Me.r_rfid_9.AutoSize = True
        Me.r_rfid_9.Location = New System.Drawing.Point(307, 256)
        Me.r_rfid_9.Name = "r_rfid_9"
        Me.r_rfid_9.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_9.TabIndex = 128
        Me.r_rfid_9.Text = "Si"
        Me.r_rfid_9.UseVisualStyleBackColor = True
        '
        'r_rfid_10
        '
        Me.r_rfid_10.AutoSize = True
        Me.r_rfid_10.Location = New System.Drawing.Point(307, 283)
        Me.r_rfid_10.Name = "r_rfid_10"
        Me.r_rfid_10.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_10.TabIndex = 129
        Me.r_rfid_10.Text = "Si"
        Me.r_rfid_10.UseVisualStyleBackColor = True
        '
        'r_rfid_11
        '
        Me.r_rfid_11.AutoSize = True
        Me.r_rfid_11.Location = New System.Drawing.Point(307, 310)
        Me.r_rfid_11.Name = "r_rfid_11"
        Me.r_rfid_11.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_11.TabIndex = 130
        Me.r_rfid_11.Text = "Si"
        Me.r_rfid_11.UseVisualStyleBackColor = True
        '
        'r_rfid_12
        '
        Me.r_rfid_12.AutoSize = True
        Me.r_rfid_12.Location = New System.Drawing.Point(307, 337)
        Me.r_rfid_12.Name = "r_rfid_12"
        Me.r_rfid_12.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_12.TabIndex = 131
        Me.r_rfid_12.Text = "Si"
        Me.r_rfid_12.UseVisualStyleBackColor = True
        '
        'r_rfid_13
        '
        Me.r_rfid_13.AutoSize = True
        Me.r_rfid_13.Location = New System.Drawing.Point(307, 367)
        Me.r_rfid_13.Name = "r_rfid_13"
        Me.r_rfid_13.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_13.TabIndex = 132
        Me.r_rfid_13.Text = "Si"
        Me.r_rfid_13.UseVisualStyleBackColor = True
        '
        'r_rfid_14
        '
        Me.r_rfid_14.AutoSize = True
        Me.r_rfid_14.Location = New System.Drawing.Point(307, 394)
        Me.r_rfid_14.Name = "r_rfid_14"
        Me.r_rfid_14.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_14.TabIndex = 133
        Me.r_rfid_14.Text = "Si"
        Me.r_rfid_14.UseVisualStyleBackColor = True
        '
        'r_rfid_15
        '
        Me.r_rfid_15.AutoSize = True
        Me.r_rfid_15.Location = New System.Drawing.Point(307, 420)
        Me.r_rfid_15.Name = "r_rfid_15"
        Me.r_rfid_15.Size = New System.Drawing.Size(35, 17)
        Me.r_rfid_15.TabIndex = 134
        Me.r_rfid_15.Text = "Si"
        Me.r_rfid_15.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(432, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 13)
        Me.Label21.TabIndex = 135
        Me.Label21.Text = "Seg. Relé"
        '
        's_r_rfid_1
        '
        Me.s_r_rfid_1.Location = New System.Drawing.Point(447, 39)
        Me.s_r_rfid_1.Name = "s_r_rfid_1"
        Me.s_r_rfid_1.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_1.TabIndex = 136
        Me.s_r_rfid_1.Text = "5"
        '
        's_r_rfid_2
        '
        Me.s_r_rfid_2.Location = New System.Drawing.Point(447, 65)
        Me.s_r_rfid_2.Name = "s_r_rfid_2"
        Me.s_r_rfid_2.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_2.TabIndex = 137
        Me.s_r_rfid_2.Text = "5"
        '
        's_r_rfid_3
        '
        Me.s_r_rfid_3.Location = New System.Drawing.Point(447, 90)
        Me.s_r_rfid_3.Name = "s_r_rfid_3"
        Me.s_r_rfid_3.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_3.TabIndex = 138
        Me.s_r_rfid_3.Text = "5"
        '
        's_r_rfid_4
        '
        Me.s_r_rfid_4.Location = New System.Drawing.Point(447, 115)
        Me.s_r_rfid_4.Name = "s_r_rfid_4"
        Me.s_r_rfid_4.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_4.TabIndex = 139
        Me.s_r_rfid_4.Text = "5"
        '
        's_r_rfid_5
        '
        Me.s_r_rfid_5.Location = New System.Drawing.Point(447, 142)
        Me.s_r_rfid_5.Name = "s_r_rfid_5"
        Me.s_r_rfid_5.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_5.TabIndex = 140
        Me.s_r_rfid_5.Text = "5"
        '
        's_r_rfid_6
        '
        Me.s_r_rfid_6.Location = New System.Drawing.Point(447, 169)
        Me.s_r_rfid_6.Name = "s_r_rfid_6"
        Me.s_r_rfid_6.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_6.TabIndex = 141
        Me.s_r_rfid_6.Text = "5"
        '
        's_r_rfid_7
        '
        Me.s_r_rfid_7.Location = New System.Drawing.Point(447, 196)
        Me.s_r_rfid_7.Name = "s_r_rfid_7"
        Me.s_r_rfid_7.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_7.TabIndex = 141
        Me.s_r_rfid_7.Text = "5"
        '
        's_r_rfid_8
        '
        Me.s_r_rfid_8.Location = New System.Drawing.Point(447, 223)
        Me.s_r_rfid_8.Name = "s_r_rfid_8"
        Me.s_r_rfid_8.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_8.TabIndex = 142
        Me.s_r_rfid_8.Text = "5"
        '
        's_r_rfid_9
        '
        Me.s_r_rfid_9.Location = New System.Drawing.Point(447, 250)
        Me.s_r_rfid_9.Name = "s_r_rfid_9"
        Me.s_r_rfid_9.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_9.TabIndex = 143
        Me.s_r_rfid_9.Text = "5"
        '
        's_r_rfid_10
        '
        Me.s_r_rfid_10.Location = New System.Drawing.Point(447, 277)
        Me.s_r_rfid_10.Name = "s_r_rfid_10"
        Me.s_r_rfid_10.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_10.TabIndex = 144
        Me.s_r_rfid_10.Text = "5"
        '
        's_r_rfid_11
        '
        Me.s_r_rfid_11.Location = New System.Drawing.Point(447, 304)
        Me.s_r_rfid_11.Name = "s_r_rfid_11"
        Me.s_r_rfid_11.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_11.TabIndex = 145
        Me.s_r_rfid_11.Text = "5"
        '
        's_r_rfid_12
        '
        Me.s_r_rfid_12.Location = New System.Drawing.Point(447, 335)
        Me.s_r_rfid_12.Name = "s_r_rfid_12"
        Me.s_r_rfid_12.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_12.TabIndex = 146
        Me.s_r_rfid_12.Text = "5"
        '
        's_r_rfid_13
        '
        Me.s_r_rfid_13.Location = New System.Drawing.Point(447, 362)
        Me.s_r_rfid_13.Name = "s_r_rfid_13"
        Me.s_r_rfid_13.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_13.TabIndex = 147
        Me.s_r_rfid_13.Text = "5"
        '
        's_r_rfid_14
        '
        Me.s_r_rfid_14.Location = New System.Drawing.Point(447, 391)
        Me.s_r_rfid_14.Name = "s_r_rfid_14"
        Me.s_r_rfid_14.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_14.TabIndex = 148
        Me.s_r_rfid_14.Text = "5"
        '
        's_r_rfid_15
        '
        Me.s_r_rfid_15.Location = New System.Drawing.Point(447, 418)
        Me.s_r_rfid_15.Name = "s_r_rfid_15"
        Me.s_r_rfid_15.Size = New System.Drawing.Size(28, 20)
        Me.s_r_rfid_15.TabIndex = 149
        Me.s_r_rfid_15.Text = "5"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(368, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 13)
        Me.Label22.TabIndex = 150
        Me.Label22.Text = "Relé Nº"
        '
        'n_r_rfid_1
        '
        Me.n_r_rfid_1.FormattingEnabled = True
        Me.n_r_rfid_1.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_1.Location = New System.Drawing.Point(371, 39)
        Me.n_r_rfid_1.Name = "n_r_rfid_1"
        Me.n_r_rfid_1.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_1.TabIndex = 151
        Me.n_r_rfid_1.Text = "0"
        '
        'n_r_rfid_2
        '
        Me.n_r_rfid_2.FormattingEnabled = True
        Me.n_r_rfid_2.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_2.Location = New System.Drawing.Point(371, 65)
        Me.n_r_rfid_2.Name = "n_r_rfid_2"
        Me.n_r_rfid_2.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_2.TabIndex = 152
        Me.n_r_rfid_2.Text = "0"
        '
        'n_r_rfid_3
        '
        Me.n_r_rfid_3.FormattingEnabled = True
        Me.n_r_rfid_3.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_3.Location = New System.Drawing.Point(371, 90)
        Me.n_r_rfid_3.Name = "n_r_rfid_3"
        Me.n_r_rfid_3.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_3.TabIndex = 153
        Me.n_r_rfid_3.Text = "0"
        '
        'n_r_rfid_4
        '
        Me.n_r_rfid_4.FormattingEnabled = True
        Me.n_r_rfid_4.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_4.Location = New System.Drawing.Point(371, 117)
        Me.n_r_rfid_4.Name = "n_r_rfid_4"
        Me.n_r_rfid_4.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_4.TabIndex = 154
        Me.n_r_rfid_4.Text = "0"
        '
        'n_r_rfid_5
        '
        Me.n_r_rfid_5.FormattingEnabled = True
        Me.n_r_rfid_5.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_5.Location = New System.Drawing.Point(371, 144)
        Me.n_r_rfid_5.Name = "n_r_rfid_5"
        Me.n_r_rfid_5.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_5.TabIndex = 155
        Me.n_r_rfid_5.Text = "0"
        '
        'n_r_rfid_6
        '
        Me.n_r_rfid_6.FormattingEnabled = True
        Me.n_r_rfid_6.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_6.Location = New System.Drawing.Point(371, 171)
        Me.n_r_rfid_6.Name = "n_r_rfid_6"
        Me.n_r_rfid_6.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_6.TabIndex = 156
        Me.n_r_rfid_6.Text = "0"
        '
        'n_r_rfid_7
        '
        Me.n_r_rfid_7.FormattingEnabled = True
        Me.n_r_rfid_7.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_7.Location = New System.Drawing.Point(371, 196)
        Me.n_r_rfid_7.Name = "n_r_rfid_7"
        Me.n_r_rfid_7.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_7.TabIndex = 157
        Me.n_r_rfid_7.Text = "0"
        '
        'n_r_rfid_8
        '
        Me.n_r_rfid_8.FormattingEnabled = True
        Me.n_r_rfid_8.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_8.Location = New System.Drawing.Point(371, 222)
        Me.n_r_rfid_8.Name = "n_r_rfid_8"
        Me.n_r_rfid_8.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_8.TabIndex = 158
        Me.n_r_rfid_8.Text = "0"
        '
        'n_r_rfid_9
        '
        Me.n_r_rfid_9.FormattingEnabled = True
        Me.n_r_rfid_9.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_9.Location = New System.Drawing.Point(371, 249)
        Me.n_r_rfid_9.Name = "n_r_rfid_9"
        Me.n_r_rfid_9.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_9.TabIndex = 159
        Me.n_r_rfid_9.Text = "0"
        '
        'n_r_rfid_11
        '
        Me.n_r_rfid_11.FormattingEnabled = True
        Me.n_r_rfid_11.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_11.Location = New System.Drawing.Point(371, 304)
        Me.n_r_rfid_11.Name = "n_r_rfid_11"
        Me.n_r_rfid_11.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_11.TabIndex = 160
        Me.n_r_rfid_11.Text = "0"
        '
        'n_r_rfid_10
        '
        Me.n_r_rfid_10.FormattingEnabled = True
        Me.n_r_rfid_10.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_10.Location = New System.Drawing.Point(371, 277)
        Me.n_r_rfid_10.Name = "n_r_rfid_10"
        Me.n_r_rfid_10.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_10.TabIndex = 160
        Me.n_r_rfid_10.Text = "0"
        '
        'n_r_rfid_12
        '
        Me.n_r_rfid_12.FormattingEnabled = True
        Me.n_r_rfid_12.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_12.Location = New System.Drawing.Point(371, 330)
        Me.n_r_rfid_12.Name = "n_r_rfid_12"
        Me.n_r_rfid_12.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_12.TabIndex = 161
        Me.n_r_rfid_12.Text = "0"
        '
        'n_r_rfid_13
        '
        Me.n_r_rfid_13.FormattingEnabled = True
        Me.n_r_rfid_13.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_13.Location = New System.Drawing.Point(371, 357)
        Me.n_r_rfid_13.Name = "n_r_rfid_13"
        Me.n_r_rfid_13.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_13.TabIndex = 162
        Me.n_r_rfid_13.Text = "0"
        '
        'n_r_rfid_14
        '
        Me.n_r_rfid_14.FormattingEnabled = True
        Me.n_r_rfid_14.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_14.Location = New System.Drawing.Point(371, 389)
        Me.n_r_rfid_14.Name = "n_r_rfid_14"
        Me.n_r_rfid_14.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_14.TabIndex = 163
        Me.n_r_rfid_14.Text = "0"
        '
        'n_r_rfid_15
        '
        Me.n_r_rfid_15.FormattingEnabled = True
        Me.n_r_rfid_15.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.n_r_rfid_15.Location = New System.Drawing.Point(371, 416)
        Me.n_r_rfid_15.Name = "n_r_rfid_15"
        Me.n_r_rfid_15.Size = New System.Drawing.Size(41, 21)
        Me.n_r_rfid_15.TabIndex = 164
        Me.n_r_rfid_15.Text = "0"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_15)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_14)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_13)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_12)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_10)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_11)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_9)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_8)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_7)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_6)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_5)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_4)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_3)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_2)
        Me.GroupBox1.Controls.Add(Me.n_r_rfid_1)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_15)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_14)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_13)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_12)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_11)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_10)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_9)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_8)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_7)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_6)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_5)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_4)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_3)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_2)
        Me.GroupBox1.Controls.Add(Me.s_r_rfid_1)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.r_rfid_15)
        Me.GroupBox1.Controls.Add(Me.r_rfid_14)
        Me.GroupBox1.Controls.Add(Me.r_rfid_13)
        Me.GroupBox1.Controls.Add(Me.r_rfid_12)
        Me.GroupBox1.Controls.Add(Me.r_rfid_11)
        Me.GroupBox1.Controls.Add(Me.r_rfid_10)
        Me.GroupBox1.Controls.Add(Me.r_rfid_9)
        Me.GroupBox1.Controls.Add(Me.r_rfid_8)
        Me.GroupBox1.Controls.Add(Me.r_rfid_7)
        Me.GroupBox1.Controls.Add(Me.r_rfid_6)
        Me.GroupBox1.Controls.Add(Me.r_rfid_5)
        Me.GroupBox1.Controls.Add(Me.r_rfid_4)
        Me.GroupBox1.Controls.Add(Me.r_rfid_3)
        Me.GroupBox1.Controls.Add(Me.r_rfid_2)
        Me.GroupBox1.Controls.Add(Me.r_rfid_1)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_15)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_14)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_13)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_12)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_11)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_10)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_9)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_8)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_7)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_6)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_5)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_4)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_3)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_2)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.IE_rfid_1)
        Me.GroupBox1.Controls.Add(Me.z_rfid_15)
        Me.GroupBox1.Controls.Add(Me.z_rfid_14)
        Me.GroupBox1.Controls.Add(Me.z_rfid_13)
        Me.GroupBox1.Controls.Add(Me.z_rfid_12)
        Me.GroupBox1.Controls.Add(Me.z_rfid_11)
        Me.GroupBox1.Controls.Add(Me.z_rfid_10)
        Me.GroupBox1.Controls.Add(Me.z_rfid_9)
        Me.GroupBox1.Controls.Add(Me.z_rfid_8)
        Me.GroupBox1.Controls.Add(Me.z_rfid_7)
        Me.GroupBox1.Controls.Add(Me.z_rfid_6)
        Me.GroupBox1.Controls.Add(Me.z_rfid_5)
        Me.GroupBox1.Controls.Add(Me.z_rfid_4)
        Me.GroupBox1.Controls.Add(Me.z_rfid_3)
        Me.GroupBox1.Controls.Add(Me.z_rfid_2)
        Me.GroupBox1.Controls.Add(Me.z_rfid_1)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Location = New System.Drawing.Point(543, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(501, 448)
        Me.GroupBox1.TabIndex = 165
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Configuracion RFID Activa"
        '
        'tipo_term
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1049, 502)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.rfact_15)
        Me.Controls.Add(Me.rfact_14)
        Me.Controls.Add(Me.rfact_13)
        Me.Controls.Add(Me.rfact_12)
        Me.Controls.Add(Me.rfact_11)
        Me.Controls.Add(Me.rfact_10)
        Me.Controls.Add(Me.rfact_9)
        Me.Controls.Add(Me.rfact_8)
        Me.Controls.Add(Me.rfact_7)
        Me.Controls.Add(Me.rfact_6)
        Me.Controls.Add(Me.rfact_5)
        Me.Controls.Add(Me.rfact_4)
        Me.Controls.Add(Me.rfact_3)
        Me.Controls.Add(Me.rfact_2)
        Me.Controls.Add(Me.rfact_1)
        Me.Controls.Add(Me.ch15)
        Me.Controls.Add(Me.tt15)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ch14)
        Me.Controls.Add(Me.ch13)
        Me.Controls.Add(Me.ch12)
        Me.Controls.Add(Me.ch11)
        Me.Controls.Add(Me.tt14)
        Me.Controls.Add(Me.tt13)
        Me.Controls.Add(Me.tt12)
        Me.Controls.Add(Me.tt11)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.ch10)
        Me.Controls.Add(Me.tt10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ch9)
        Me.Controls.Add(Me.ch8)
        Me.Controls.Add(Me.ch7)
        Me.Controls.Add(Me.ch6)
        Me.Controls.Add(Me.tt9)
        Me.Controls.Add(Me.tt8)
        Me.Controls.Add(Me.tt7)
        Me.Controls.Add(Me.tt6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ch5)
        Me.Controls.Add(Me.tt5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "tipo_term"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Tipo Terminales"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
