Partial Class Calendario_Laboral_2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label7 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.compe_event = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ult_num_entr = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button26 = New System.Windows.Forms.Button
        Me.hora_Event = New System.Windows.Forms.TextBox
        Me.fech_Event = New System.Windows.Forms.TextBox
        Me.desc_Event = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button24 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.espere = New System.Windows.Forms.Label
        Me.Button22 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.desc_op_c = New System.Windows.Forms.Label
        Me.op_c = New System.Windows.Forms.Panel
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.desc_op_d = New System.Windows.Forms.Label
        Me.desc_op_b = New System.Windows.Forms.Label
        Me.desc_op_a = New System.Windows.Forms.Label
        Me.op_b = New System.Windows.Forms.Panel
        Me.op_d = New System.Windows.Forms.Panel
        Me.op_a = New System.Windows.Forms.Panel
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.descripcion_q_Se_inserta = New System.Windows.Forms.Label
        Me.color_a_insertar = New System.Windows.Forms.Panel
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.desc_op_8 = New System.Windows.Forms.Label
        Me.op_8 = New System.Windows.Forms.Panel
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.desc_op_5 = New System.Windows.Forms.Label
        Me.desc_op_4 = New System.Windows.Forms.Label
        Me.desc_op_9 = New System.Windows.Forms.Label
        Me.desc_op_7 = New System.Windows.Forms.Label
        Me.desc_op_6 = New System.Windows.Forms.Label
        Me.desc_op_3 = New System.Windows.Forms.Label
        Me.desc_op_2 = New System.Windows.Forms.Label
        Me.desc_op_1 = New System.Windows.Forms.Label
        Me.desc_op_0 = New System.Windows.Forms.Label
        Me.op_7 = New System.Windows.Forms.Panel
        Me.op_5 = New System.Windows.Forms.Panel
        Me.op_4 = New System.Windows.Forms.Panel
        Me.op_9 = New System.Windows.Forms.Panel
        Me.op_0 = New System.Windows.Forms.Panel
        Me.op_6 = New System.Windows.Forms.Panel
        Me.op_3 = New System.Windows.Forms.Panel
        Me.op_2 = New System.Windows.Forms.Panel
        Me.op_1 = New System.Windows.Forms.Panel
        Me.año_Calendario = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.calendario = New System.Windows.Forms.ComboBox
        Me.cod_calendario = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.datagrid1 = New System.Windows.Forms.DataGridView
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Descripcion"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.compe_event)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.ult_num_entr)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Button26)
        Me.Panel1.Controls.Add(Me.hora_Event)
        Me.Panel1.Controls.Add(Me.fech_Event)
        Me.Panel1.Controls.Add(Me.desc_Event)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Button24)
        Me.Panel1.Location = New System.Drawing.Point(118, 93)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(224, 143)
        Me.Panel1.TabIndex = 219
        Me.Panel1.Visible = False
        '
        'compe_event
        '
        Me.compe_event.Location = New System.Drawing.Point(6, 53)
        Me.compe_event.MaxLength = 140
        Me.compe_event.Name = "compe_event"
        Me.compe_event.Size = New System.Drawing.Size(211, 20)
        Me.compe_event.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Competicion"
        '
        'ult_num_entr
        '
        Me.ult_num_entr.AutoSize = True
        Me.ult_num_entr.Location = New System.Drawing.Point(58, 121)
        Me.ult_num_entr.Name = "ult_num_entr"
        Me.ult_num_entr.Size = New System.Drawing.Size(13, 13)
        Me.ult_num_entr.TabIndex = 9
        Me.ult_num_entr.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Ultimo Nº :"
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.Gainsboro
        Me.Button26.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button26.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button26.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Location = New System.Drawing.Point(115, 117)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(101, 21)
        Me.Button26.TabIndex = 7
        Me.Button26.Text = "Reset Nº Entrada"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'hora_Event
        '
        Me.hora_Event.Location = New System.Drawing.Point(94, 92)
        Me.hora_Event.MaxLength = 80
        Me.hora_Event.Name = "hora_Event"
        Me.hora_Event.Size = New System.Drawing.Size(57, 20)
        Me.hora_Event.TabIndex = 6
        '
        'fech_Event
        '
        Me.fech_Event.Location = New System.Drawing.Point(6, 92)
        Me.fech_Event.MaxLength = 80
        Me.fech_Event.Name = "fech_Event"
        Me.fech_Event.Size = New System.Drawing.Size(78, 20)
        Me.fech_Event.TabIndex = 5
        '
        'desc_Event
        '
        Me.desc_Event.Location = New System.Drawing.Point(5, 16)
        Me.desc_Event.MaxLength = 140
        Me.desc_Event.Name = "desc_Event"
        Me.desc_Event.Size = New System.Drawing.Size(211, 20)
        Me.desc_Event.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(91, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Hora"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Fecha"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Descripcion"
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.Gainsboro
        Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Location = New System.Drawing.Point(157, 92)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(59, 21)
        Me.Button24.TabIndex = 0
        Me.Button24.Text = "Guardar"
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DimGray
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.TextBox5)
        Me.Panel2.Controls.Add(Me.TextBox6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Button25)
        Me.Panel2.Location = New System.Drawing.Point(121, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(224, 143)
        Me.Panel2.TabIndex = 220
        Me.Panel2.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(94, 57)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(57, 20)
        Me.TextBox4.TabIndex = 6
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(6, 57)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(78, 20)
        Me.TextBox5.TabIndex = 5
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(5, 18)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(211, 20)
        Me.TextBox6.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(91, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Hora"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Fecha"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(157, 57)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(59, 20)
        Me.Button25.TabIndex = 0
        Me.Button25.Text = "Guardar"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.Gainsboro
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Location = New System.Drawing.Point(263, 64)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(52, 23)
        Me.Button23.TabIndex = 218
        Me.Button23.Text = "Evento"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'espere
        '
        Me.espere.BackColor = System.Drawing.Color.LavenderBlush
        Me.espere.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.espere.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.espere.ForeColor = System.Drawing.Color.DarkRed
        Me.espere.Location = New System.Drawing.Point(344, 348)
        Me.espere.Name = "espere"
        Me.espere.Size = New System.Drawing.Size(303, 37)
        Me.espere.TabIndex = 217
        Me.espere.Text = "Espere por favor ..."
        Me.espere.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.espere.Visible = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.Gainsboro
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Location = New System.Drawing.Point(608, 565)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(126, 23)
        Me.Button22.TabIndex = 216
        Me.Button22.Text = "Aplicar Multiseleccion"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox1.Location = New System.Drawing.Point(6, 61)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(234, 17)
        Me.CheckBox1.TabIndex = 215
        Me.CheckBox1.Text = "No mostrar calendarios anteriores a este año"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.Gainsboro
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Location = New System.Drawing.Point(169, 550)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(84, 32)
        Me.Button21.TabIndex = 214
        Me.Button21.Text = "Eliminar"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Gainsboro
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Location = New System.Drawing.Point(373, 208)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(233, 26)
        Me.Button19.TabIndex = 213
        Me.Button19.Text = "Asistente Migración Calendarios por Años"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Gainsboro
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Location = New System.Drawing.Point(849, 179)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(75, 23)
        Me.Button15.TabIndex = 212
        Me.Button15.Text = "Modificar"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.Gainsboro
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Location = New System.Drawing.Point(849, 129)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(75, 23)
        Me.Button16.TabIndex = 211
        Me.Button16.Text = "Modificar"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'desc_op_c
        '
        Me.desc_op_c.AutoSize = True
        Me.desc_op_c.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_c.Location = New System.Drawing.Point(849, 112)
        Me.desc_op_c.Name = "desc_op_c"
        Me.desc_op_c.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_c.TabIndex = 210
        Me.desc_op_c.Text = "(Libre)"
        '
        'op_c
        '
        Me.op_c.BackColor = System.Drawing.Color.Sienna
        Me.op_c.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_c.Location = New System.Drawing.Point(798, 106)
        Me.op_c.Name = "op_c"
        Me.op_c.Size = New System.Drawing.Size(45, 45)
        Me.op_c.TabIndex = 209
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Gainsboro
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Location = New System.Drawing.Point(849, 76)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(75, 23)
        Me.Button17.TabIndex = 208
        Me.Button17.Text = "Modificar"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Gainsboro
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Location = New System.Drawing.Point(849, 25)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(75, 23)
        Me.Button18.TabIndex = 207
        Me.Button18.Text = "Modificar"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'desc_op_d
        '
        Me.desc_op_d.AutoSize = True
        Me.desc_op_d.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_d.Location = New System.Drawing.Point(846, 163)
        Me.desc_op_d.Name = "desc_op_d"
        Me.desc_op_d.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_d.TabIndex = 206
        Me.desc_op_d.Text = "(Libre)"
        '
        'desc_op_b
        '
        Me.desc_op_b.AutoSize = True
        Me.desc_op_b.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_b.Location = New System.Drawing.Point(847, 61)
        Me.desc_op_b.Name = "desc_op_b"
        Me.desc_op_b.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_b.TabIndex = 205
        Me.desc_op_b.Text = "(Libre)"
        '
        'desc_op_a
        '
        Me.desc_op_a.AutoSize = True
        Me.desc_op_a.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_a.Location = New System.Drawing.Point(849, 11)
        Me.desc_op_a.Name = "desc_op_a"
        Me.desc_op_a.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_a.TabIndex = 204
        Me.desc_op_a.Text = "(Libre)"
        '
        'op_b
        '
        Me.op_b.BackColor = System.Drawing.Color.PaleGreen
        Me.op_b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_b.Location = New System.Drawing.Point(798, 54)
        Me.op_b.Name = "op_b"
        Me.op_b.Size = New System.Drawing.Size(45, 45)
        Me.op_b.TabIndex = 203
        '
        'op_d
        '
        Me.op_d.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_d.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_d.Location = New System.Drawing.Point(798, 157)
        Me.op_d.Name = "op_d"
        Me.op_d.Size = New System.Drawing.Size(45, 45)
        Me.op_d.TabIndex = 202
        '
        'op_a
        '
        Me.op_a.BackColor = System.Drawing.Color.Ivory
        Me.op_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_a.Location = New System.Drawing.Point(798, 3)
        Me.op_a.Name = "op_a"
        Me.op_a.Size = New System.Drawing.Size(45, 45)
        Me.op_a.TabIndex = 201
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Gainsboro
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Location = New System.Drawing.Point(285, 550)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(186, 32)
        Me.Button13.TabIndex = 199
        Me.Button13.Text = "Guardar como Nuevo Calendario"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Gainsboro
        Me.Button14.Enabled = False
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Location = New System.Drawing.Point(847, 208)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(142, 26)
        Me.Button14.TabIndex = 200
        Me.Button14.Text = "Imprimir Calendario"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(487, 550)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 13)
        Me.Label15.TabIndex = 198
        Me.Label15.Text = "Seleccionado:"
        '
        'Timer1
        '
        '
        'descripcion_q_Se_inserta
        '
        Me.descripcion_q_Se_inserta.AutoSize = True
        Me.descripcion_q_Se_inserta.BackColor = System.Drawing.Color.Transparent
        Me.descripcion_q_Se_inserta.Location = New System.Drawing.Point(606, 549)
        Me.descripcion_q_Se_inserta.Name = "descripcion_q_Se_inserta"
        Me.descripcion_q_Se_inserta.Size = New System.Drawing.Size(41, 13)
        Me.descripcion_q_Se_inserta.TabIndex = 197
        Me.descripcion_q_Se_inserta.Text = "Festivo"
        '
        'color_a_insertar
        '
        Me.color_a_insertar.BackColor = System.Drawing.Color.Red
        Me.color_a_insertar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.color_a_insertar.Location = New System.Drawing.Point(568, 550)
        Me.color_a_insertar.Name = "color_a_insertar"
        Me.color_a_insertar.Size = New System.Drawing.Size(35, 35)
        Me.color_a_insertar.TabIndex = 196
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Gainsboro
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Location = New System.Drawing.Point(860, 550)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(129, 32)
        Me.Button12.TabIndex = 195
        Me.Button12.Text = "Cerrar"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Gainsboro
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Location = New System.Drawing.Point(6, 550)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(129, 32)
        Me.Button11.TabIndex = 194
        Me.Button11.Text = "Guardar"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Gainsboro
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(373, 179)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(75, 23)
        Me.Button10.TabIndex = 193
        Me.Button10.Text = "Modificar"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Gainsboro
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(375, 130)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 23)
        Me.Button9.TabIndex = 192
        Me.Button9.Text = "Modificar"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Gainsboro
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Location = New System.Drawing.Point(622, 179)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 23)
        Me.Button8.TabIndex = 191
        Me.Button8.Text = "Modificar"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Gainsboro
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(622, 129)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 190
        Me.Button7.Text = "Modificar"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'desc_op_8
        '
        Me.desc_op_8.AutoSize = True
        Me.desc_op_8.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_8.Location = New System.Drawing.Point(622, 112)
        Me.desc_op_8.Name = "desc_op_8"
        Me.desc_op_8.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_8.TabIndex = 189
        Me.desc_op_8.Text = "(Libre)"
        '
        'op_8
        '
        Me.op_8.BackColor = System.Drawing.Color.Pink
        Me.op_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_8.Location = New System.Drawing.Point(571, 106)
        Me.op_8.Name = "op_8"
        Me.op_8.Size = New System.Drawing.Size(45, 45)
        Me.op_8.TabIndex = 188
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Gainsboro
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(622, 76)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 187
        Me.Button6.Text = "Modificar"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Gainsboro
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(622, 25)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 186
        Me.Button5.Text = "Modificar"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Gainsboro
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(372, 80)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 185
        Me.Button4.Text = "Modificar"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(372, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 184
        Me.Button3.Text = "Modificar"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(71, 179)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 183
        Me.Button2.Text = "Modificar"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(71, 130)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 182
        Me.Button1.Text = "Modificar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'desc_op_5
        '
        Me.desc_op_5.AutoSize = True
        Me.desc_op_5.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_5.Location = New System.Drawing.Point(372, 163)
        Me.desc_op_5.Name = "desc_op_5"
        Me.desc_op_5.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_5.TabIndex = 181
        Me.desc_op_5.Text = "(Libre)"
        '
        'desc_op_4
        '
        Me.desc_op_4.AutoSize = True
        Me.desc_op_4.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_4.Location = New System.Drawing.Point(372, 114)
        Me.desc_op_4.Name = "desc_op_4"
        Me.desc_op_4.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_4.TabIndex = 180
        Me.desc_op_4.Text = "(Libre)"
        '
        'desc_op_9
        '
        Me.desc_op_9.AutoSize = True
        Me.desc_op_9.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_9.Location = New System.Drawing.Point(619, 163)
        Me.desc_op_9.Name = "desc_op_9"
        Me.desc_op_9.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_9.TabIndex = 179
        Me.desc_op_9.Text = "(Libre)"
        '
        'desc_op_7
        '
        Me.desc_op_7.AutoSize = True
        Me.desc_op_7.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_7.Location = New System.Drawing.Point(620, 61)
        Me.desc_op_7.Name = "desc_op_7"
        Me.desc_op_7.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_7.TabIndex = 178
        Me.desc_op_7.Text = "(Libre)"
        '
        'desc_op_6
        '
        Me.desc_op_6.AutoSize = True
        Me.desc_op_6.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_6.Location = New System.Drawing.Point(622, 11)
        Me.desc_op_6.Name = "desc_op_6"
        Me.desc_op_6.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_6.TabIndex = 177
        Me.desc_op_6.Text = "(Libre)"
        '
        'desc_op_3
        '
        Me.desc_op_3.AutoSize = True
        Me.desc_op_3.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_3.Location = New System.Drawing.Point(372, 64)
        Me.desc_op_3.Name = "desc_op_3"
        Me.desc_op_3.Size = New System.Drawing.Size(108, 13)
        Me.desc_op_3.TabIndex = 176
        Me.desc_op_3.Text = "Media Jornada Tarde"
        '
        'desc_op_2
        '
        Me.desc_op_2.AutoSize = True
        Me.desc_op_2.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_2.Location = New System.Drawing.Point(372, 14)
        Me.desc_op_2.Name = "desc_op_2"
        Me.desc_op_2.Size = New System.Drawing.Size(119, 13)
        Me.desc_op_2.TabIndex = 175
        Me.desc_op_2.Text = "Media Jornada Mañana"
        '
        'desc_op_1
        '
        Me.desc_op_1.AutoSize = True
        Me.desc_op_1.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_1.Location = New System.Drawing.Point(71, 163)
        Me.desc_op_1.Name = "desc_op_1"
        Me.desc_op_1.Size = New System.Drawing.Size(92, 13)
        Me.desc_op_1.TabIndex = 174
        Me.desc_op_1.Text = "Jornada Completa"
        '
        'desc_op_0
        '
        Me.desc_op_0.AutoSize = True
        Me.desc_op_0.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_0.Location = New System.Drawing.Point(71, 114)
        Me.desc_op_0.Name = "desc_op_0"
        Me.desc_op_0.Size = New System.Drawing.Size(41, 13)
        Me.desc_op_0.TabIndex = 173
        Me.desc_op_0.Text = "Festivo"
        '
        'op_7
        '
        Me.op_7.BackColor = System.Drawing.Color.Coral
        Me.op_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_7.Location = New System.Drawing.Point(571, 54)
        Me.op_7.Name = "op_7"
        Me.op_7.Size = New System.Drawing.Size(45, 45)
        Me.op_7.TabIndex = 172
        '
        'op_5
        '
        Me.op_5.BackColor = System.Drawing.Color.Silver
        Me.op_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_5.Location = New System.Drawing.Point(321, 157)
        Me.op_5.Name = "op_5"
        Me.op_5.Size = New System.Drawing.Size(45, 45)
        Me.op_5.TabIndex = 171
        '
        'op_4
        '
        Me.op_4.BackColor = System.Drawing.Color.Purple
        Me.op_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_4.Location = New System.Drawing.Point(321, 106)
        Me.op_4.Name = "op_4"
        Me.op_4.Size = New System.Drawing.Size(45, 45)
        Me.op_4.TabIndex = 170
        '
        'op_9
        '
        Me.op_9.BackColor = System.Drawing.Color.SlateBlue
        Me.op_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_9.Location = New System.Drawing.Point(571, 157)
        Me.op_9.Name = "op_9"
        Me.op_9.Size = New System.Drawing.Size(45, 45)
        Me.op_9.TabIndex = 169
        '
        'op_0
        '
        Me.op_0.BackColor = System.Drawing.Color.Red
        Me.op_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_0.Location = New System.Drawing.Point(20, 106)
        Me.op_0.Name = "op_0"
        Me.op_0.Size = New System.Drawing.Size(45, 45)
        Me.op_0.TabIndex = 168
        '
        'op_6
        '
        Me.op_6.BackColor = System.Drawing.Color.Violet
        Me.op_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_6.Location = New System.Drawing.Point(571, 3)
        Me.op_6.Name = "op_6"
        Me.op_6.Size = New System.Drawing.Size(45, 45)
        Me.op_6.TabIndex = 167
        '
        'op_3
        '
        Me.op_3.BackColor = System.Drawing.Color.PowderBlue
        Me.op_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_3.Location = New System.Drawing.Point(321, 58)
        Me.op_3.Name = "op_3"
        Me.op_3.Size = New System.Drawing.Size(45, 45)
        Me.op_3.TabIndex = 166
        '
        'op_2
        '
        Me.op_2.BackColor = System.Drawing.Color.Gold
        Me.op_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_2.Location = New System.Drawing.Point(321, 7)
        Me.op_2.Name = "op_2"
        Me.op_2.Size = New System.Drawing.Size(45, 45)
        Me.op_2.TabIndex = 165
        '
        'op_1
        '
        Me.op_1.BackColor = System.Drawing.Color.LawnGreen
        Me.op_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_1.Location = New System.Drawing.Point(20, 157)
        Me.op_1.Name = "op_1"
        Me.op_1.Size = New System.Drawing.Size(45, 45)
        Me.op_1.TabIndex = 164
        '
        'año_Calendario
        '
        Me.año_Calendario.Enabled = False
        Me.año_Calendario.Location = New System.Drawing.Point(276, 6)
        Me.año_Calendario.MaxLength = 4
        Me.año_Calendario.Name = "año_Calendario"
        Me.año_Calendario.Size = New System.Drawing.Size(39, 20)
        Me.año_Calendario.TabIndex = 163
        Me.año_Calendario.Text = "0000"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(230, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 162
        Me.Label1.Text = "Año:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(3, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 161
        Me.Label10.Text = "Nombre Calen.:"
        '
        'calendario
        '
        Me.calendario.FormattingEnabled = True
        Me.calendario.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.calendario.Location = New System.Drawing.Point(86, 32)
        Me.calendario.MaxLength = 40
        Me.calendario.Name = "calendario"
        Me.calendario.Size = New System.Drawing.Size(231, 21)
        Me.calendario.TabIndex = 160
        Me.calendario.Text = "Seleccione Calendario"
        '
        'cod_calendario
        '
        Me.cod_calendario.Location = New System.Drawing.Point(107, 6)
        Me.cod_calendario.MaxLength = 4
        Me.cod_calendario.Name = "cod_calendario"
        Me.cod_calendario.Size = New System.Drawing.Size(39, 20)
        Me.cod_calendario.TabIndex = 159
        Me.cod_calendario.Text = "0000"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(3, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 13)
        Me.Label11.TabIndex = 158
        Me.Label11.Text = "Codigo Calendario:"
        '
        'datagrid1
        '
        Me.datagrid1.AllowUserToAddRows = False
        Me.datagrid1.AllowUserToDeleteRows = False
        Me.datagrid1.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.datagrid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.datagrid1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.CornflowerBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.datagrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.datagrid1.DefaultCellStyle = DataGridViewCellStyle4
        Me.datagrid1.Location = New System.Drawing.Point(6, 238)
        Me.datagrid1.Name = "datagrid1"
        Me.datagrid1.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.CornflowerBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagrid1.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.datagrid1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.datagrid1.Size = New System.Drawing.Size(983, 304)
        Me.datagrid1.TabIndex = 157
        '
        'Calendario_Laboral_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(999, 592)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.espere)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.desc_op_c)
        Me.Controls.Add(Me.op_c)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.desc_op_d)
        Me.Controls.Add(Me.desc_op_b)
        Me.Controls.Add(Me.desc_op_a)
        Me.Controls.Add(Me.op_b)
        Me.Controls.Add(Me.op_d)
        Me.Controls.Add(Me.op_a)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.descripcion_q_Se_inserta)
        Me.Controls.Add(Me.color_a_insertar)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.desc_op_8)
        Me.Controls.Add(Me.op_8)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.desc_op_5)
        Me.Controls.Add(Me.desc_op_4)
        Me.Controls.Add(Me.desc_op_9)
        Me.Controls.Add(Me.desc_op_7)
        Me.Controls.Add(Me.desc_op_6)
        Me.Controls.Add(Me.desc_op_3)
        Me.Controls.Add(Me.desc_op_2)
        Me.Controls.Add(Me.desc_op_1)
        Me.Controls.Add(Me.desc_op_0)
        Me.Controls.Add(Me.op_7)
        Me.Controls.Add(Me.op_5)
        Me.Controls.Add(Me.op_4)
        Me.Controls.Add(Me.op_9)
        Me.Controls.Add(Me.op_0)
        Me.Controls.Add(Me.op_6)
        Me.Controls.Add(Me.op_3)
        Me.Controls.Add(Me.op_2)
        Me.Controls.Add(Me.op_1)
        Me.Controls.Add(Me.año_Calendario)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.calendario)
        Me.Controls.Add(Me.cod_calendario)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.datagrid1)
        Me.Name = "Calendario_Laboral_2"
        Me.Text = "Calendario_Laboral_2"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
