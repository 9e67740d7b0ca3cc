Partial Class Calendario_Laboral
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.datagrid1 = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.calendario = New System.Windows.Forms.ComboBox()
        Me.cod_calendario = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.año_Calendario = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.op_1 = New System.Windows.Forms.Panel()
        Me.op_2 = New System.Windows.Forms.Panel()
        Me.op_3 = New System.Windows.Forms.Panel()
        Me.op_6 = New System.Windows.Forms.Panel()
        Me.op_0 = New System.Windows.Forms.Panel()
        Me.op_7 = New System.Windows.Forms.Panel()
        Me.op_5 = New System.Windows.Forms.Panel()
        Me.op_4 = New System.Windows.Forms.Panel()
        Me.op_9 = New System.Windows.Forms.Panel()
        Me.desc_op_0 = New System.Windows.Forms.Label()
        Me.desc_op_1 = New System.Windows.Forms.Label()
        Me.desc_op_2 = New System.Windows.Forms.Label()
        Me.desc_op_3 = New System.Windows.Forms.Label()
        Me.desc_op_6 = New System.Windows.Forms.Label()
        Me.desc_op_7 = New System.Windows.Forms.Label()
        Me.desc_op_9 = New System.Windows.Forms.Label()
        Me.desc_op_4 = New System.Windows.Forms.Label()
        Me.desc_op_5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.desc_op_8 = New System.Windows.Forms.Label()
        Me.op_8 = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.descripcion_q_Se_inserta = New System.Windows.Forms.Label()
        Me.color_a_insertar = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.desc_op_c = New System.Windows.Forms.Label()
        Me.op_c = New System.Windows.Forms.Panel()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.desc_op_d = New System.Windows.Forms.Label()
        Me.desc_op_b = New System.Windows.Forms.Label()
        Me.desc_op_a = New System.Windows.Forms.Label()
        Me.op_b = New System.Windows.Forms.Panel()
        Me.op_d = New System.Windows.Forms.Panel()
        Me.op_a = New System.Windows.Forms.Panel()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.espere = New System.Windows.Forms.Label()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.compe_event = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ult_num_entr = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.hora_Event = New System.Windows.Forms.TextBox()
        Me.fech_Event = New System.Windows.Forms.TextBox()
        Me.desc_Event = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.desc_op_e = New System.Windows.Forms.Label()
        Me.op_e = New System.Windows.Forms.Panel()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.desc_op_f = New System.Windows.Forms.Label()
        Me.op_f = New System.Windows.Forms.Panel()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.desc_op_g = New System.Windows.Forms.Label()
        Me.op_g = New System.Windows.Forms.Panel()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.desc_op_h = New System.Windows.Forms.Label()
        Me.op_h = New System.Windows.Forms.Panel()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.desc_op_i = New System.Windows.Forms.Label()
        Me.op_i = New System.Windows.Forms.Panel()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.desc_op_j = New System.Windows.Forms.Label()
        Me.op_j = New System.Windows.Forms.Panel()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.desc_op_k = New System.Windows.Forms.Label()
        Me.op_k = New System.Windows.Forms.Panel()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.desc_op_l = New System.Windows.Forms.Label()
        Me.op_l = New System.Windows.Forms.Panel()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.desc_op_m = New System.Windows.Forms.Label()
        Me.op_m = New System.Windows.Forms.Panel()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.desc_op_n = New System.Windows.Forms.Label()
        Me.op_n = New System.Windows.Forms.Panel()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.desc_op_o = New System.Windows.Forms.Label()
        Me.op_o = New System.Windows.Forms.Panel()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.desc_op_p = New System.Windows.Forms.Label()
        Me.op_p = New System.Windows.Forms.Panel()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.desc_op_q = New System.Windows.Forms.Label()
        Me.op_q = New System.Windows.Forms.Panel()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.desc_op_r = New System.Windows.Forms.Label()
        Me.op_r = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.aaa = New System.Windows.Forms.Label()
        Me.dd = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.CornflowerBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.datagrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.datagrid1.DefaultCellStyle = DataGridViewCellStyle3
        Me.datagrid1.Location = New System.Drawing.Point(3, 307)
        Me.datagrid1.Name = "datagrid1"
        Me.datagrid1.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.CornflowerBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagrid1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.datagrid1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.datagrid1.Size = New System.Drawing.Size(1016, 304)
        Me.datagrid1.TabIndex = 89
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 12)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "Nombre Calen.:"
        '
        'calendario
        '
        Me.calendario.FormattingEnabled = True
        Me.calendario.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.calendario.Location = New System.Drawing.Point(86, 26)
        Me.calendario.MaxLength = 40
        Me.calendario.Name = "calendario"
        Me.calendario.Size = New System.Drawing.Size(231, 21)
        Me.calendario.TabIndex = 92
        Me.calendario.Text = "Seleccione Calendario"
        '
        'cod_calendario
        '
        Me.cod_calendario.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cod_calendario.Location = New System.Drawing.Point(86, 3)
        Me.cod_calendario.MaxLength = 4
        Me.cod_calendario.Name = "cod_calendario"
        Me.cod_calendario.Size = New System.Drawing.Size(28, 18)
        Me.cod_calendario.TabIndex = 91
        Me.cod_calendario.Text = "0000"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 12)
        Me.Label11.TabIndex = 90
        Me.Label11.Text = "Cod. Calendario:"
        '
        'año_Calendario
        '
        Me.año_Calendario.Enabled = False
        Me.año_Calendario.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.año_Calendario.Location = New System.Drawing.Point(151, 4)
        Me.año_Calendario.MaxLength = 4
        Me.año_Calendario.Name = "año_Calendario"
        Me.año_Calendario.Size = New System.Drawing.Size(28, 18)
        Me.año_Calendario.TabIndex = 96
        Me.año_Calendario.Text = "0000"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(120, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 12)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Año:"
        '
        'op_1
        '
        Me.op_1.BackColor = System.Drawing.Color.LawnGreen
        Me.op_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_1.Location = New System.Drawing.Point(6, 105)
        Me.op_1.Name = "op_1"
        Me.op_1.Size = New System.Drawing.Size(20, 20)
        Me.op_1.TabIndex = 97
        '
        'op_2
        '
        Me.op_2.BackColor = System.Drawing.Color.Gold
        Me.op_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_2.Location = New System.Drawing.Point(6, 155)
        Me.op_2.Name = "op_2"
        Me.op_2.Size = New System.Drawing.Size(20, 20)
        Me.op_2.TabIndex = 98
        '
        'op_3
        '
        Me.op_3.BackColor = System.Drawing.Color.PowderBlue
        Me.op_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_3.Location = New System.Drawing.Point(6, 204)
        Me.op_3.Name = "op_3"
        Me.op_3.Size = New System.Drawing.Size(20, 20)
        Me.op_3.TabIndex = 99
        '
        'op_6
        '
        Me.op_6.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_6.Location = New System.Drawing.Point(209, 105)
        Me.op_6.Name = "op_6"
        Me.op_6.Size = New System.Drawing.Size(20, 20)
        Me.op_6.TabIndex = 100
        '
        'op_0
        '
        Me.op_0.BackColor = System.Drawing.Color.Red
        Me.op_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_0.Location = New System.Drawing.Point(6, 55)
        Me.op_0.Name = "op_0"
        Me.op_0.Size = New System.Drawing.Size(20, 20)
        Me.op_0.TabIndex = 101
        '
        'op_7
        '
        Me.op_7.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_7.Location = New System.Drawing.Point(209, 154)
        Me.op_7.Name = "op_7"
        Me.op_7.Size = New System.Drawing.Size(20, 20)
        Me.op_7.TabIndex = 106
        '
        'op_5
        '
        Me.op_5.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_5.Location = New System.Drawing.Point(209, 55)
        Me.op_5.Name = "op_5"
        Me.op_5.Size = New System.Drawing.Size(20, 20)
        Me.op_5.TabIndex = 105
        '
        'op_4
        '
        Me.op_4.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_4.Location = New System.Drawing.Point(7, 254)
        Me.op_4.Name = "op_4"
        Me.op_4.Size = New System.Drawing.Size(20, 20)
        Me.op_4.TabIndex = 104
        '
        'op_9
        '
        Me.op_9.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_9.Location = New System.Drawing.Point(209, 254)
        Me.op_9.Name = "op_9"
        Me.op_9.Size = New System.Drawing.Size(20, 20)
        Me.op_9.TabIndex = 103
        '
        'desc_op_0
        '
        Me.desc_op_0.AutoSize = True
        Me.desc_op_0.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_0.Location = New System.Drawing.Point(32, 62)
        Me.desc_op_0.Name = "desc_op_0"
        Me.desc_op_0.Size = New System.Drawing.Size(41, 13)
        Me.desc_op_0.TabIndex = 107
        Me.desc_op_0.Text = "Festivo"
        '
        'desc_op_1
        '
        Me.desc_op_1.AutoSize = True
        Me.desc_op_1.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_1.Location = New System.Drawing.Point(32, 112)
        Me.desc_op_1.Name = "desc_op_1"
        Me.desc_op_1.Size = New System.Drawing.Size(92, 13)
        Me.desc_op_1.TabIndex = 108
        Me.desc_op_1.Text = "Jornada Completa"
        '
        'desc_op_2
        '
        Me.desc_op_2.AutoSize = True
        Me.desc_op_2.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_2.Location = New System.Drawing.Point(32, 162)
        Me.desc_op_2.Name = "desc_op_2"
        Me.desc_op_2.Size = New System.Drawing.Size(119, 13)
        Me.desc_op_2.TabIndex = 109
        Me.desc_op_2.Text = "Media Jornada Mañana"
        '
        'desc_op_3
        '
        Me.desc_op_3.AutoSize = True
        Me.desc_op_3.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_3.Location = New System.Drawing.Point(32, 211)
        Me.desc_op_3.Name = "desc_op_3"
        Me.desc_op_3.Size = New System.Drawing.Size(106, 13)
        Me.desc_op_3.TabIndex = 110
        Me.desc_op_3.Text = "Media Jornada Tarde"
        '
        'desc_op_6
        '
        Me.desc_op_6.AutoSize = True
        Me.desc_op_6.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_6.Location = New System.Drawing.Point(232, 112)
        Me.desc_op_6.Name = "desc_op_6"
        Me.desc_op_6.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_6.TabIndex = 111
        Me.desc_op_6.Text = "(Libre)"
        '
        'desc_op_7
        '
        Me.desc_op_7.AutoSize = True
        Me.desc_op_7.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_7.Location = New System.Drawing.Point(232, 161)
        Me.desc_op_7.Name = "desc_op_7"
        Me.desc_op_7.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_7.TabIndex = 112
        Me.desc_op_7.Text = "(Libre)"
        '
        'desc_op_9
        '
        Me.desc_op_9.AutoSize = True
        Me.desc_op_9.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_9.Location = New System.Drawing.Point(235, 261)
        Me.desc_op_9.Name = "desc_op_9"
        Me.desc_op_9.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_9.TabIndex = 114
        Me.desc_op_9.Text = "(Libre)"
        '
        'desc_op_4
        '
        Me.desc_op_4.AutoSize = True
        Me.desc_op_4.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_4.Location = New System.Drawing.Point(33, 261)
        Me.desc_op_4.Name = "desc_op_4"
        Me.desc_op_4.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_4.TabIndex = 115
        Me.desc_op_4.Text = "(Libre)"
        '
        'desc_op_5
        '
        Me.desc_op_5.AutoSize = True
        Me.desc_op_5.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_5.Location = New System.Drawing.Point(235, 62)
        Me.desc_op_5.Name = "desc_op_5"
        Me.desc_op_5.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_5.TabIndex = 116
        Me.desc_op_5.Text = "(Libre)"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(6, 78)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 21)
        Me.Button1.TabIndex = 117
        Me.Button1.Text = "Modificar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(6, 128)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 21)
        Me.Button2.TabIndex = 118
        Me.Button2.Text = "Modificar"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(6, 178)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 21)
        Me.Button3.TabIndex = 119
        Me.Button3.Text = "Modificar"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Gainsboro
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(6, 227)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 21)
        Me.Button4.TabIndex = 120
        Me.Button4.Text = "Modificar"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Gainsboro
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(209, 128)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 21)
        Me.Button5.TabIndex = 121
        Me.Button5.Text = "Modificar"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Gainsboro
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(209, 177)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 21)
        Me.Button6.TabIndex = 122
        Me.Button6.Text = "Modificar"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'desc_op_8
        '
        Me.desc_op_8.AutoSize = True
        Me.desc_op_8.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_8.Location = New System.Drawing.Point(235, 211)
        Me.desc_op_8.Name = "desc_op_8"
        Me.desc_op_8.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_8.TabIndex = 124
        Me.desc_op_8.Text = "(Libre)"
        '
        'op_8
        '
        Me.op_8.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_8.Location = New System.Drawing.Point(209, 204)
        Me.op_8.Name = "op_8"
        Me.op_8.Size = New System.Drawing.Size(20, 20)
        Me.op_8.TabIndex = 123
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Gainsboro
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(209, 227)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 21)
        Me.Button7.TabIndex = 125
        Me.Button7.Text = "Modificar"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Gainsboro
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Location = New System.Drawing.Point(209, 277)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 21)
        Me.Button8.TabIndex = 126
        Me.Button8.Text = "Modificar"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Gainsboro
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(7, 277)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 21)
        Me.Button9.TabIndex = 127
        Me.Button9.Text = "Modificar"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Gainsboro
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(209, 78)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(75, 21)
        Me.Button10.TabIndex = 128
        Me.Button10.Text = "Modificar"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Gainsboro
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(7, 616)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(92, 23)
        Me.Button11.TabIndex = 129
        Me.Button11.Text = "Guardar"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Gainsboro
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(947, 617)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(72, 23)
        Me.Button12.TabIndex = 130
        Me.Button12.Text = "Cerrar"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'descripcion_q_Se_inserta
        '
        Me.descripcion_q_Se_inserta.AutoSize = True
        Me.descripcion_q_Se_inserta.BackColor = System.Drawing.Color.Transparent
        Me.descripcion_q_Se_inserta.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descripcion_q_Se_inserta.Location = New System.Drawing.Point(760, 626)
        Me.descripcion_q_Se_inserta.Name = "descripcion_q_Se_inserta"
        Me.descripcion_q_Se_inserta.Size = New System.Drawing.Size(41, 13)
        Me.descripcion_q_Se_inserta.TabIndex = 132
        Me.descripcion_q_Se_inserta.Text = "Festivo"
        '
        'color_a_insertar
        '
        Me.color_a_insertar.BackColor = System.Drawing.Color.Red
        Me.color_a_insertar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.color_a_insertar.Location = New System.Drawing.Point(734, 619)
        Me.color_a_insertar.Name = "color_a_insertar"
        Me.color_a_insertar.Size = New System.Drawing.Size(20, 20)
        Me.color_a_insertar.TabIndex = 131
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(760, 613)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 13)
        Me.Label15.TabIndex = 133
        Me.Label15.Text = "Seleccionado:"
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Gainsboro
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(107, 616)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(186, 23)
        Me.Button13.TabIndex = 134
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
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(323, 26)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(78, 23)
        Me.Button14.TabIndex = 135
        Me.Button14.Text = "Imprimir Calendario"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Gainsboro
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Location = New System.Drawing.Point(412, 178)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(75, 21)
        Me.Button15.TabIndex = 147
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
        Me.Button16.Location = New System.Drawing.Point(412, 128)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(75, 21)
        Me.Button16.TabIndex = 146
        Me.Button16.Text = "Modificar"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'desc_op_c
        '
        Me.desc_op_c.AutoSize = True
        Me.desc_op_c.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_c.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_c.Location = New System.Drawing.Point(438, 112)
        Me.desc_op_c.Name = "desc_op_c"
        Me.desc_op_c.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_c.TabIndex = 145
        Me.desc_op_c.Text = "(Libre)"
        '
        'op_c
        '
        Me.op_c.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_c.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_c.Location = New System.Drawing.Point(412, 105)
        Me.op_c.Name = "op_c"
        Me.op_c.Size = New System.Drawing.Size(20, 20)
        Me.op_c.TabIndex = 144
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Gainsboro
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Location = New System.Drawing.Point(412, 78)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(75, 21)
        Me.Button17.TabIndex = 143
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
        Me.Button18.Location = New System.Drawing.Point(412, 30)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(75, 21)
        Me.Button18.TabIndex = 142
        Me.Button18.Text = "Modificar"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'desc_op_d
        '
        Me.desc_op_d.AutoSize = True
        Me.desc_op_d.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_d.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_d.Location = New System.Drawing.Point(435, 163)
        Me.desc_op_d.Name = "desc_op_d"
        Me.desc_op_d.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_d.TabIndex = 141
        Me.desc_op_d.Text = "(Libre)"
        '
        'desc_op_b
        '
        Me.desc_op_b.AutoSize = True
        Me.desc_op_b.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_b.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_b.Location = New System.Drawing.Point(437, 62)
        Me.desc_op_b.Name = "desc_op_b"
        Me.desc_op_b.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_b.TabIndex = 140
        Me.desc_op_b.Text = "(Libre)"
        '
        'desc_op_a
        '
        Me.desc_op_a.AutoSize = True
        Me.desc_op_a.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_a.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_a.Location = New System.Drawing.Point(438, 14)
        Me.desc_op_a.Name = "desc_op_a"
        Me.desc_op_a.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_a.TabIndex = 139
        Me.desc_op_a.Text = "(Libre)"
        '
        'op_b
        '
        Me.op_b.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_b.Location = New System.Drawing.Point(412, 55)
        Me.op_b.Name = "op_b"
        Me.op_b.Size = New System.Drawing.Size(20, 20)
        Me.op_b.TabIndex = 138
        '
        'op_d
        '
        Me.op_d.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_d.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_d.Location = New System.Drawing.Point(412, 154)
        Me.op_d.Name = "op_d"
        Me.op_d.Size = New System.Drawing.Size(20, 20)
        Me.op_d.TabIndex = 137
        '
        'op_a
        '
        Me.op_a.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_a.Location = New System.Drawing.Point(412, 7)
        Me.op_a.Name = "op_a"
        Me.op_a.Size = New System.Drawing.Size(20, 20)
        Me.op_a.TabIndex = 136
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Gainsboro
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(389, 616)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(202, 24)
        Me.Button19.TabIndex = 148
        Me.Button19.Text = "Asis.Migración Calendarios por Años"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.Gainsboro
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(299, 616)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(84, 23)
        Me.Button21.TabIndex = 150
        Me.Button21.Text = "Eliminar"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox1.Location = New System.Drawing.Point(188, -2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(135, 30)
        Me.CheckBox1.TabIndex = 151
        Me.CheckBox1.Text = "No mostrar calendarios " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "anteriores al año " & _
            "actual"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.Gainsboro
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(597, 616)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(131, 23)
        Me.Button22.TabIndex = 152
        Me.Button22.Text = "Aplicar Multiseleccion"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'espere
        '
        Me.espere.BackColor = System.Drawing.Color.LavenderBlush
        Me.espere.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.espere.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.espere.ForeColor = System.Drawing.Color.DarkRed
        Me.espere.Location = New System.Drawing.Point(344, 395)
        Me.espere.Name = "espere"
        Me.espere.Size = New System.Drawing.Size(303, 37)
        Me.espere.TabIndex = 153
        Me.espere.Text = "Espere por favor ..."
        Me.espere.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.espere.Visible = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.Gainsboro
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(323, 2)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(78, 21)
        Me.Button23.TabIndex = 154
        Me.Button23.Text = "Evento"
        Me.Button23.UseVisualStyleBackColor = False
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
        Me.Panel1.Location = New System.Drawing.Point(408, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(224, 143)
        Me.Panel1.TabIndex = 155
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
        Me.Panel2.Location = New System.Drawing.Point(411, 7)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(224, 143)
        Me.Panel2.TabIndex = 156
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Descripcion"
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
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.Gainsboro
        Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button20.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Location = New System.Drawing.Point(412, 228)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(75, 21)
        Me.Button20.TabIndex = 159
        Me.Button20.Text = "Modificar"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'desc_op_e
        '
        Me.desc_op_e.AutoSize = True
        Me.desc_op_e.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_e.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_e.Location = New System.Drawing.Point(435, 213)
        Me.desc_op_e.Name = "desc_op_e"
        Me.desc_op_e.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_e.TabIndex = 158
        Me.desc_op_e.Text = "(Libre)"
        '
        'op_e
        '
        Me.op_e.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_e.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_e.Location = New System.Drawing.Point(412, 204)
        Me.op_e.Name = "op_e"
        Me.op_e.Size = New System.Drawing.Size(20, 20)
        Me.op_e.TabIndex = 157
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.Gainsboro
        Me.Button27.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button27.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button27.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Location = New System.Drawing.Point(412, 278)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(75, 21)
        Me.Button27.TabIndex = 150
        Me.Button27.Text = "Modificar"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'desc_op_f
        '
        Me.desc_op_f.AutoSize = True
        Me.desc_op_f.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_f.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_f.Location = New System.Drawing.Point(435, 263)
        Me.desc_op_f.Name = "desc_op_f"
        Me.desc_op_f.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_f.TabIndex = 149
        Me.desc_op_f.Text = "(Libre)"
        '
        'op_f
        '
        Me.op_f.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_f.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_f.Location = New System.Drawing.Point(412, 254)
        Me.op_f.Name = "op_f"
        Me.op_f.Size = New System.Drawing.Size(20, 20)
        Me.op_f.TabIndex = 148
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Gainsboro
        Me.Button28.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button28.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button28.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Location = New System.Drawing.Point(615, 30)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(75, 21)
        Me.Button28.TabIndex = 162
        Me.Button28.Text = "Modificar"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'desc_op_g
        '
        Me.desc_op_g.AutoSize = True
        Me.desc_op_g.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_g.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_g.Location = New System.Drawing.Point(642, 14)
        Me.desc_op_g.Name = "desc_op_g"
        Me.desc_op_g.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_g.TabIndex = 161
        Me.desc_op_g.Text = "(Libre)"
        '
        'op_g
        '
        Me.op_g.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_g.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_g.Location = New System.Drawing.Point(615, 7)
        Me.op_g.Name = "op_g"
        Me.op_g.Size = New System.Drawing.Size(20, 20)
        Me.op_g.TabIndex = 160
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.Gainsboro
        Me.Button29.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button29.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button29.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Location = New System.Drawing.Point(615, 79)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(75, 21)
        Me.Button29.TabIndex = 165
        Me.Button29.Text = "Modificar"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'desc_op_h
        '
        Me.desc_op_h.AutoSize = True
        Me.desc_op_h.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_h.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_h.Location = New System.Drawing.Point(638, 64)
        Me.desc_op_h.Name = "desc_op_h"
        Me.desc_op_h.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_h.TabIndex = 164
        Me.desc_op_h.Text = "(Libre)"
        '
        'op_h
        '
        Me.op_h.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_h.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_h.Location = New System.Drawing.Point(615, 55)
        Me.op_h.Name = "op_h"
        Me.op_h.Size = New System.Drawing.Size(20, 20)
        Me.op_h.TabIndex = 163
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.Gainsboro
        Me.Button30.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button30.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button30.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Location = New System.Drawing.Point(615, 129)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(75, 21)
        Me.Button30.TabIndex = 168
        Me.Button30.Text = "Modificar"
        Me.Button30.UseVisualStyleBackColor = False
        '
        'desc_op_i
        '
        Me.desc_op_i.AutoSize = True
        Me.desc_op_i.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_i.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_i.Location = New System.Drawing.Point(639, 113)
        Me.desc_op_i.Name = "desc_op_i"
        Me.desc_op_i.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_i.TabIndex = 167
        Me.desc_op_i.Text = "(Libre)"
        '
        'op_i
        '
        Me.op_i.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_i.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_i.Location = New System.Drawing.Point(615, 105)
        Me.op_i.Name = "op_i"
        Me.op_i.Size = New System.Drawing.Size(20, 20)
        Me.op_i.TabIndex = 166
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.Gainsboro
        Me.Button31.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Location = New System.Drawing.Point(615, 179)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(75, 21)
        Me.Button31.TabIndex = 171
        Me.Button31.Text = "Modificar"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'desc_op_j
        '
        Me.desc_op_j.AutoSize = True
        Me.desc_op_j.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_j.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_j.Location = New System.Drawing.Point(639, 163)
        Me.desc_op_j.Name = "desc_op_j"
        Me.desc_op_j.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_j.TabIndex = 170
        Me.desc_op_j.Text = "(Libre)"
        '
        'op_j
        '
        Me.op_j.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_j.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_j.Location = New System.Drawing.Point(615, 155)
        Me.op_j.Name = "op_j"
        Me.op_j.Size = New System.Drawing.Size(20, 20)
        Me.op_j.TabIndex = 169
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.Gainsboro
        Me.Button32.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button32.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button32.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Location = New System.Drawing.Point(615, 229)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(75, 21)
        Me.Button32.TabIndex = 174
        Me.Button32.Text = "Modificar"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'desc_op_k
        '
        Me.desc_op_k.AutoSize = True
        Me.desc_op_k.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_k.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_k.Location = New System.Drawing.Point(639, 213)
        Me.desc_op_k.Name = "desc_op_k"
        Me.desc_op_k.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_k.TabIndex = 173
        Me.desc_op_k.Text = "(Libre)"
        '
        'op_k
        '
        Me.op_k.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_k.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_k.Location = New System.Drawing.Point(615, 205)
        Me.op_k.Name = "op_k"
        Me.op_k.Size = New System.Drawing.Size(20, 20)
        Me.op_k.TabIndex = 172
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.Gainsboro
        Me.Button33.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button33.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Location = New System.Drawing.Point(615, 278)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(75, 21)
        Me.Button33.TabIndex = 177
        Me.Button33.Text = "Modificar"
        Me.Button33.UseVisualStyleBackColor = False
        '
        'desc_op_l
        '
        Me.desc_op_l.AutoSize = True
        Me.desc_op_l.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_l.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_l.Location = New System.Drawing.Point(639, 262)
        Me.desc_op_l.Name = "desc_op_l"
        Me.desc_op_l.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_l.TabIndex = 176
        Me.desc_op_l.Text = "(Libre)"
        '
        'op_l
        '
        Me.op_l.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_l.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_l.Location = New System.Drawing.Point(615, 254)
        Me.op_l.Name = "op_l"
        Me.op_l.Size = New System.Drawing.Size(20, 20)
        Me.op_l.TabIndex = 175
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.Gainsboro
        Me.Button34.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Location = New System.Drawing.Point(818, 31)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(75, 21)
        Me.Button34.TabIndex = 180
        Me.Button34.Text = "Modificar"
        Me.Button34.UseVisualStyleBackColor = False
        '
        'desc_op_m
        '
        Me.desc_op_m.AutoSize = True
        Me.desc_op_m.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_m.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_m.Location = New System.Drawing.Point(842, 15)
        Me.desc_op_m.Name = "desc_op_m"
        Me.desc_op_m.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_m.TabIndex = 179
        Me.desc_op_m.Text = "(Libre)"
        '
        'op_m
        '
        Me.op_m.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_m.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_m.Location = New System.Drawing.Point(818, 7)
        Me.op_m.Name = "op_m"
        Me.op_m.Size = New System.Drawing.Size(20, 20)
        Me.op_m.TabIndex = 178
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.Gainsboro
        Me.Button35.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button35.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button35.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Location = New System.Drawing.Point(818, 79)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(75, 21)
        Me.Button35.TabIndex = 183
        Me.Button35.Text = "Modificar"
        Me.Button35.UseVisualStyleBackColor = False
        '
        'desc_op_n
        '
        Me.desc_op_n.AutoSize = True
        Me.desc_op_n.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_n.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_n.Location = New System.Drawing.Point(842, 63)
        Me.desc_op_n.Name = "desc_op_n"
        Me.desc_op_n.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_n.TabIndex = 182
        Me.desc_op_n.Text = "(Libre)"
        '
        'op_n
        '
        Me.op_n.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_n.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_n.Location = New System.Drawing.Point(818, 55)
        Me.op_n.Name = "op_n"
        Me.op_n.Size = New System.Drawing.Size(20, 20)
        Me.op_n.TabIndex = 181
        '
        'Button36
        '
        Me.Button36.BackColor = System.Drawing.Color.Gainsboro
        Me.Button36.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button36.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button36.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button36.Location = New System.Drawing.Point(818, 129)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(75, 21)
        Me.Button36.TabIndex = 183
        Me.Button36.Text = "Modificar"
        Me.Button36.UseVisualStyleBackColor = False
        '
        'desc_op_o
        '
        Me.desc_op_o.AutoSize = True
        Me.desc_op_o.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_o.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_o.Location = New System.Drawing.Point(842, 113)
        Me.desc_op_o.Name = "desc_op_o"
        Me.desc_op_o.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_o.TabIndex = 182
        Me.desc_op_o.Text = "(Libre)"
        '
        'op_o
        '
        Me.op_o.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_o.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_o.Location = New System.Drawing.Point(818, 105)
        Me.op_o.Name = "op_o"
        Me.op_o.Size = New System.Drawing.Size(20, 20)
        Me.op_o.TabIndex = 181
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.Gainsboro
        Me.Button37.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button37.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button37.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button37.Location = New System.Drawing.Point(818, 179)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(75, 21)
        Me.Button37.TabIndex = 186
        Me.Button37.Text = "Modificar"
        Me.Button37.UseVisualStyleBackColor = False
        '
        'desc_op_p
        '
        Me.desc_op_p.AutoSize = True
        Me.desc_op_p.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_p.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_p.Location = New System.Drawing.Point(842, 163)
        Me.desc_op_p.Name = "desc_op_p"
        Me.desc_op_p.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_p.TabIndex = 185
        Me.desc_op_p.Text = "(Libre)"
        '
        'op_p
        '
        Me.op_p.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_p.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_p.Location = New System.Drawing.Point(818, 155)
        Me.op_p.Name = "op_p"
        Me.op_p.Size = New System.Drawing.Size(20, 20)
        Me.op_p.TabIndex = 184
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.Color.Gainsboro
        Me.Button38.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button38.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button38.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button38.Location = New System.Drawing.Point(818, 228)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(75, 21)
        Me.Button38.TabIndex = 189
        Me.Button38.Text = "Modificar"
        Me.Button38.UseVisualStyleBackColor = False
        '
        'desc_op_q
        '
        Me.desc_op_q.AutoSize = True
        Me.desc_op_q.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_q.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_q.Location = New System.Drawing.Point(842, 212)
        Me.desc_op_q.Name = "desc_op_q"
        Me.desc_op_q.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_q.TabIndex = 188
        Me.desc_op_q.Text = "(Libre)"
        '
        'op_q
        '
        Me.op_q.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_q.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_q.Location = New System.Drawing.Point(818, 204)
        Me.op_q.Name = "op_q"
        Me.op_q.Size = New System.Drawing.Size(20, 20)
        Me.op_q.TabIndex = 187
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.Gainsboro
        Me.Button39.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button39.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button39.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button39.Location = New System.Drawing.Point(818, 278)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(75, 21)
        Me.Button39.TabIndex = 192
        Me.Button39.Text = "Modificar"
        Me.Button39.UseVisualStyleBackColor = False
        '
        'desc_op_r
        '
        Me.desc_op_r.AutoSize = True
        Me.desc_op_r.BackColor = System.Drawing.Color.Transparent
        Me.desc_op_r.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_op_r.Location = New System.Drawing.Point(842, 262)
        Me.desc_op_r.Name = "desc_op_r"
        Me.desc_op_r.Size = New System.Drawing.Size(36, 13)
        Me.desc_op_r.TabIndex = 191
        Me.desc_op_r.Text = "(Libre)"
        '
        'op_r
        '
        Me.op_r.BackColor = System.Drawing.Color.LightSlateGray
        Me.op_r.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.op_r.Location = New System.Drawing.Point(818, 254)
        Me.op_r.Name = "op_r"
        Me.op_r.Size = New System.Drawing.Size(20, 20)
        Me.op_r.TabIndex = 190
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(32, 55)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(9, 9)
        Me.Label27.TabIndex = 193
        Me.Label27.Text = "0"
        Me.Label27.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(32, 105)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(9, 9)
        Me.Label28.TabIndex = 194
        Me.Label28.Text = "1"
        Me.Label28.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(34, 155)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(9, 9)
        Me.Label29.TabIndex = 195
        Me.Label29.Text = "2"
        Me.Label29.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(34, 204)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(9, 9)
        Me.Label30.TabIndex = 196
        Me.Label30.Text = "3"
        Me.Label30.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(32, 251)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(9, 9)
        Me.Label31.TabIndex = 197
        Me.Label31.Text = "4"
        Me.Label31.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(238, 254)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(9, 9)
        Me.Label32.TabIndex = 202
        Me.Label32.Text = "9"
        Me.Label32.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(238, 204)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(9, 9)
        Me.Label33.TabIndex = 201
        Me.Label33.Text = "8"
        Me.Label33.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(238, 155)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(9, 9)
        Me.Label34.TabIndex = 200
        Me.Label34.Text = "7"
        Me.Label34.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(236, 105)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(9, 9)
        Me.Label35.TabIndex = 199
        Me.Label35.Text = "6"
        Me.Label35.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(236, 55)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(9, 9)
        Me.Label36.TabIndex = 198
        Me.Label36.Text = "5"
        Me.Label36.Visible = False
        '
        'aaa
        '
        Me.aaa.AutoSize = True
        Me.aaa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aaa.Location = New System.Drawing.Point(440, 254)
        Me.aaa.Name = "aaa"
        Me.aaa.Size = New System.Drawing.Size(7, 9)
        Me.aaa.TabIndex = 207
        Me.aaa.Text = "f"
        Me.aaa.Visible = False
        '
        'dd
        '
        Me.dd.AutoSize = True
        Me.dd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd.Location = New System.Drawing.Point(440, 204)
        Me.dd.Name = "dd"
        Me.dd.Size = New System.Drawing.Size(9, 9)
        Me.dd.TabIndex = 206
        Me.dd.Text = "e"
        Me.dd.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(440, 155)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(9, 9)
        Me.Label39.TabIndex = 205
        Me.Label39.Text = "d"
        Me.Label39.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(438, 105)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(9, 9)
        Me.Label40.TabIndex = 204
        Me.Label40.Text = "c"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(438, 55)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(9, 9)
        Me.Label41.TabIndex = 203
        Me.Label41.Text = "b"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(641, 254)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(7, 9)
        Me.Label42.TabIndex = 212
        Me.Label42.Text = "l"
        Me.Label42.Visible = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(641, 204)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(9, 9)
        Me.Label43.TabIndex = 211
        Me.Label43.Text = "k"
        Me.Label43.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(641, 155)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(7, 9)
        Me.Label44.TabIndex = 210
        Me.Label44.Text = "j"
        Me.Label44.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(639, 105)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(7, 9)
        Me.Label45.TabIndex = 209
        Me.Label45.Text = "i"
        Me.Label45.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(639, 55)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(9, 9)
        Me.Label46.TabIndex = 208
        Me.Label46.Text = "h"
        Me.Label46.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(845, 254)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(8, 9)
        Me.Label47.TabIndex = 217
        Me.Label47.Text = "r"
        Me.Label47.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(845, 204)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(9, 9)
        Me.Label48.TabIndex = 216
        Me.Label48.Text = "q"
        Me.Label48.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(845, 155)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(9, 9)
        Me.Label49.TabIndex = 215
        Me.Label49.Text = "p"
        Me.Label49.Visible = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(843, 105)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(9, 9)
        Me.Label50.TabIndex = 214
        Me.Label50.Text = "o"
        Me.Label50.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(843, 55)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(9, 9)
        Me.Label51.TabIndex = 213
        Me.Label51.Text = "n"
        Me.Label51.Visible = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(845, 7)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(12, 9)
        Me.Label52.TabIndex = 220
        Me.Label52.Text = "m"
        Me.Label52.Visible = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(641, 7)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(9, 9)
        Me.Label53.TabIndex = 219
        Me.Label53.Text = "g"
        Me.Label53.Visible = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(440, 7)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(9, 9)
        Me.Label54.TabIndex = 218
        Me.Label54.Text = "a"
        '
        'Calendario_Laboral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1022, 644)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.aaa)
        Me.Controls.Add(Me.dd)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Button39)
        Me.Controls.Add(Me.desc_op_r)
        Me.Controls.Add(Me.op_r)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.desc_op_q)
        Me.Controls.Add(Me.op_q)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.desc_op_p)
        Me.Controls.Add(Me.op_p)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.desc_op_o)
        Me.Controls.Add(Me.desc_op_n)
        Me.Controls.Add(Me.op_o)
        Me.Controls.Add(Me.op_n)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.calendario)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.desc_op_m)
        Me.Controls.Add(Me.op_m)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.desc_op_l)
        Me.Controls.Add(Me.op_l)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.desc_op_k)
        Me.Controls.Add(Me.op_k)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.desc_op_j)
        Me.Controls.Add(Me.op_j)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.desc_op_i)
        Me.Controls.Add(Me.op_i)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.desc_op_h)
        Me.Controls.Add(Me.op_h)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.desc_op_g)
        Me.Controls.Add(Me.op_g)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.desc_op_f)
        Me.Controls.Add(Me.desc_op_e)
        Me.Controls.Add(Me.op_f)
        Me.Controls.Add(Me.op_e)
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
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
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
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cod_calendario)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.datagrid1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Calendario_Laboral"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Calendario Laboral / Acceso"
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
