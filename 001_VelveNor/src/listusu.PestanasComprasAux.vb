Partial Public Class listusu
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label99.Size = New System.Drawing.Size(52, 13)
        Me.Label99.TabIndex = 64
        Me.Label99.Text = "Hasta dia"
        Me.Afechalistados1.Location = New System.Drawing.Point(458, 26)
        Me.Afechalistados1.Name = "Afechalistados1"
        Me.Afechalistados1.Size = New System.Drawing.Size(93, 20)
        Me.Afechalistados1.TabIndex = 63
        Me.Label100.AutoSize = True
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.Location = New System.Drawing.Point(397, 29)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(55, 13)
        Me.Label100.TabIndex = 62
        Me.Label100.Text = "Desde dia"
        Me.TabPage6.Controls.Add(Me.Label110)
        Me.TabPage6.Controls.Add(Me.Label109)
        Me.TabPage6.Controls.Add(Me.IMC2)
        Me.TabPage6.Controls.Add(Me.IMC1)
        Me.TabPage6.Controls.Add(Me.IDATAGRID4)
        Me.TabPage6.Controls.Add(Me.Button20)
        Me.TabPage6.Controls.Add(Me.Button21)
        Me.TabPage6.Controls.Add(Me.Ifechalistadosemp2)
        Me.TabPage6.Controls.Add(Me.Label101)
        Me.TabPage6.Controls.Add(Me.Ifechalistadosemp1)
        Me.TabPage6.Controls.Add(Me.Label102)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1004, 539)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Incidencias"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(447, 495)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(10, 13)
        Me.Label110.TabIndex = 115
        Me.Label110.Text = "-"
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.DarkRed
        Me.Label109.Location = New System.Drawing.Point(444, 249)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(117, 13)
        Me.Label109.TabIndex = 114
        Me.Label109.Text = "Espere por favor ..."
        Me.Label109.Visible = False
        Me.IMC2.Location = New System.Drawing.Point(587, 42)
        Me.IMC2.Name = "IMC2"
        Me.IMC2.TabIndex = 69
        Me.IMC2.Visible = False
        Me.IMC1.Location = New System.Drawing.Point(363, 42)
        Me.IMC1.Name = "IMC1"
        Me.IMC1.TabIndex = 68
        Me.IMC1.Visible = False
        Me.IDATAGRID4.AllowUserToAddRows = False
        Me.IDATAGRID4.AllowUserToDeleteRows = False
        Me.IDATAGRID4.AllowUserToOrderColumns = True
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.Color.Black
        Me.IDATAGRID4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle41
        Me.IDATAGRID4.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IDATAGRID4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.IDATAGRID4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IDATAGRID4.DefaultCellStyle = DataGridViewCellStyle43
        Me.IDATAGRID4.Location = New System.Drawing.Point(89, 81)
        Me.IDATAGRID4.Name = "IDATAGRID4"
        Me.IDATAGRID4.ReadOnly = True
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IDATAGRID4.RowHeadersDefaultCellStyle = DataGridViewCellStyle44
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.Color.Black
        Me.IDATAGRID4.RowsDefaultCellStyle = DataGridViewCellStyle45
        Me.IDATAGRID4.Size = New System.Drawing.Size(827, 409)
        Me.IDATAGRID4.TabIndex = 67
        Me.Button20.BackColor = System.Drawing.Color.Gainsboro
        Me.Button20.Enabled = False
        Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button20.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Location = New System.Drawing.Point(104, 7)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(113, 34)
        Me.Button20.TabIndex = 66
        Me.Button20.Text = "Exportar a Excel"
        Me.Button20.UseVisualStyleBackColor = False
        Me.Button21.BackColor = System.Drawing.Color.Gainsboro
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Location = New System.Drawing.Point(803, 7)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(83, 34)
        Me.Button21.TabIndex = 65
        Me.Button21.Text = "Buscar"
        Me.Button21.UseVisualStyleBackColor = False
        Me.Ifechalistadosemp2.Location = New System.Drawing.Point(673, 10)
        Me.Ifechalistadosemp2.Name = "Ifechalistadosemp2"
        Me.Ifechalistadosemp2.Size = New System.Drawing.Size(93, 20)
        Me.Ifechalistadosemp2.TabIndex = 64
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.ForeColor = System.Drawing.Color.Black
        Me.Label101.Location = New System.Drawing.Point(612, 13)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(52, 13)
        Me.Label101.TabIndex = 63
        Me.Label101.Text = "Hasta dia"
        Me.Ifechalistadosemp1.Location = New System.Drawing.Point(452, 10)
        Me.Ifechalistadosemp1.Name = "Ifechalistadosemp1"
        Me.Ifechalistadosemp1.Size = New System.Drawing.Size(93, 20)
        Me.Ifechalistadosemp1.TabIndex = 62
        Me.Label102.AutoSize = True
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.ForeColor = System.Drawing.Color.Black
        Me.Label102.Location = New System.Drawing.Point(391, 13)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(55, 13)
        Me.Label102.TabIndex = 61
        Me.Label102.Text = "Desde dia"
        Me.TabPage7.Controls.Add(Me.totv)
        Me.TabPage7.Controls.Add(Me.totr)
        Me.TabPage7.Controls.Add(Me.totvh)
        Me.TabPage7.Controls.Add(Me.totvt)
        Me.TabPage7.Controls.Add(Me.totvtc)
        Me.TabPage7.Controls.Add(Me.totvc)
        Me.TabPage7.Controls.Add(Me.totti)
        Me.TabPage7.Controls.Add(Me.Label117)
        Me.TabPage7.Controls.Add(Me.Label116)
        Me.TabPage7.Controls.Add(Me.Label115)
        Me.TabPage7.Controls.Add(Me.Label114)
        Me.TabPage7.Controls.Add(Me.Label113)
        Me.TabPage7.Controls.Add(Me.Label112)
        Me.TabPage7.Controls.Add(Me.Label111)
        Me.TabPage7.Controls.Add(Me.Button22)
        Me.TabPage7.Controls.Add(Me.Label103)
        Me.TabPage7.Controls.Add(Me.vendedor)
        Me.TabPage7.Controls.Add(Me.Label104)
        Me.TabPage7.Controls.Add(Me.Label105)
        Me.TabPage7.Controls.Add(Me.local)
        Me.TabPage7.Controls.Add(Me.Button23)
        Me.TabPage7.Controls.Add(Me.Button24)
        Me.TabPage7.Controls.Add(Me.VDataGrid4)
        Me.TabPage7.Controls.Add(Me.vmc2)
        Me.TabPage7.Controls.Add(Me.vfechalistados2)
        Me.TabPage7.Controls.Add(Me.Label106)
        Me.TabPage7.Controls.Add(Me.vfechalistados1)
        Me.TabPage7.Controls.Add(Me.Label107)
        Me.TabPage7.Controls.Add(Me.vmc1)
        Me.TabPage7.Controls.Add(Me.la_tpv)
        Me.TabPage7.Controls.Add(Me.Label108)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1004, 539)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Compras"
        Me.TabPage7.UseVisualStyleBackColor = True
        Me.totv.AutoSize = True
        Me.totv.Location = New System.Drawing.Point(921, 148)
        Me.totv.Name = "totv"
        Me.totv.Size = New System.Drawing.Size(13, 13)
        Me.totv.TabIndex = 102
        Me.totv.Text = "0"
        Me.totr.AutoSize = True
        Me.totr.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totr.Location = New System.Drawing.Point(922, 124)
        Me.totr.Name = "totr"
        Me.totr.Size = New System.Drawing.Size(10, 12)
        Me.totr.TabIndex = 101
        Me.totr.Text = "0"
        Me.totvh.AutoSize = True
        Me.totvh.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totvh.Location = New System.Drawing.Point(922, 111)
        Me.totvh.Name = "totvh"
        Me.totvh.Size = New System.Drawing.Size(10, 12)
        Me.totvh.TabIndex = 100
        Me.totvh.Text = "0"
        Me.totvt.AutoSize = True
        Me.totvt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totvt.Location = New System.Drawing.Point(922, 98)
        Me.totvt.Name = "totvt"
        Me.totvt.Size = New System.Drawing.Size(10, 12)
        Me.totvt.TabIndex = 99
        Me.totvt.Text = "0"
        Me.totvtc.AutoSize = True
        Me.totvtc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totvtc.Location = New System.Drawing.Point(922, 85)
        Me.totvtc.Name = "totvtc"
        Me.totvtc.Size = New System.Drawing.Size(10, 12)
        Me.totvtc.TabIndex = 98
        Me.totvtc.Text = "0"
        Me.totvc.AutoSize = True
        Me.totvc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totvc.Location = New System.Drawing.Point(922, 72)
        Me.totvc.Name = "totvc"
        Me.totvc.Size = New System.Drawing.Size(10, 12)
        Me.totvc.TabIndex = 97
        Me.totvc.Text = "0"
        Me.totti.AutoSize = True
        Me.totti.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totti.Location = New System.Drawing.Point(922, 59)
        Me.totti.Name = "totti"
        Me.totti.Size = New System.Drawing.Size(10, 12)
        Me.totti.TabIndex = 96
        Me.totti.Text = "0"
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(793, 148)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(70, 13)
        Me.Label117.TabIndex = 95
        Me.Label117.Text = "Total Ventas:"
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(794, 124)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(70, 12)
        Me.Label116.TabIndex = 94
        Me.Label116.Text = "Total Recargas:"
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(794, 111)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(88, 12)
        Me.Label115.TabIndex = 93
        Me.Label115.Text = "Total Ventas Huella:"
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(794, 98)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(90, 12)
        Me.Label114.TabIndex = 92
        Me.Label114.Text = "Total Ventas Tarjeta:"
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(794, 85)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(122, 12)
        Me.Label113.TabIndex = 91
        Me.Label113.Text = "Total Ventas Tarjeta Credito:"
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(794, 72)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(97, 12)
        Me.Label112.TabIndex = 90
        Me.Label112.Text = "Total Ventas Contado:"
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(794, 59)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(50, 12)
        Me.Label111.TabIndex = 89
        Me.Label111.Text = "Nº Tickets:"
        Me.Button22.BackColor = System.Drawing.Color.Gainsboro
        Me.Button22.Enabled = False
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Location = New System.Drawing.Point(21, 164)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(209, 34)
        Me.Button22.TabIndex = 88
        Me.Button22.Text = "Imprimir en Impresora de Facturas (A4)"
        Me.Button22.UseVisualStyleBackColor = False
        Me.Label103.AutoSize = True
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.ForeColor = System.Drawing.Color.Black
        Me.Label103.Location = New System.Drawing.Point(16, 89)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(53, 13)
        Me.Label103.TabIndex = 87
        Me.Label103.Text = "Vendedor"
        Me.vendedor.FormattingEnabled = True
        Me.vendedor.Location = New System.Drawing.Point(74, 86)
        Me.vendedor.Name = "vendedor"
        Me.vendedor.Size = New System.Drawing.Size(137, 21)
        Me.vendedor.TabIndex = 86
        Me.Label104.AutoSize = True
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.ForeColor = System.Drawing.Color.Black
        Me.Label104.Location = New System.Drawing.Point(16, 62)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(28, 13)
        Me.Label104.TabIndex = 85
        Me.Label104.Text = "TPV"
        Me.Label105.AutoSize = True
        Me.Label105.BackColor = System.Drawing.Color.Transparent
        Me.Label105.ForeColor = System.Drawing.Color.Black
        Me.Label105.Location = New System.Drawing.Point(16, 36)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(33, 13)
        Me.Label105.TabIndex = 84
        Me.Label105.Text = "Local"
        Me.local.FormattingEnabled = True
        Me.local.Location = New System.Drawing.Point(74, 32)
        Me.local.Name = "local"
        Me.local.Size = New System.Drawing.Size(137, 21)
        Me.local.TabIndex = 83
        Me.Button23.BackColor = System.Drawing.Color.Gainsboro
        Me.Button23.Enabled = False
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Location = New System.Drawing.Point(21, 124)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(209, 34)
        Me.Button23.TabIndex = 82
        Me.Button23.Text = "Exportar a Excel"
        Me.Button23.UseVisualStyleBackColor = False
        Me.Button24.BackColor = System.Drawing.Color.Gainsboro
        Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Location = New System.Drawing.Point(781, 5)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(83, 34)
        Me.Button24.TabIndex = 81
        Me.Button24.Text = "Buscar"
        Me.Button24.UseVisualStyleBackColor = False
        Me.VDataGrid4.AllowUserToAddRows = False
        Me.VDataGrid4.AllowUserToDeleteRows = False
        Me.VDataGrid4.AllowUserToOrderColumns = True
        Me.VDataGrid4.BackgroundColor = System.Drawing.Color.White
        Me.VDataGrid4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.VDataGrid4.Location = New System.Drawing.Point(4, 208)
        Me.VDataGrid4.Name = "VDataGrid4"
        Me.VDataGrid4.ReadOnly = True
        Me.VDataGrid4.Size = New System.Drawing.Size(996, 300)
        Me.VDataGrid4.TabIndex = 80
        Me.vmc2.Location = New System.Drawing.Point(580, 34)
        Me.vmc2.Name = "vmc2"
        Me.vmc2.TabIndex = 79
        Me.vmc2.Visible = False
        Me.vfechalistados2.Location = New System.Drawing.Point(614, 9)
        Me.vfechalistados2.Name = "vfechalistados2"
        Me.vfechalistados2.Size = New System.Drawing.Size(93, 20)
        Me.vfechalistados2.TabIndex = 78
        Me.Label106.AutoSize = True
        Me.Label106.BackColor = System.Drawing.Color.Transparent
        Me.Label106.ForeColor = System.Drawing.Color.Black
        Me.Label106.Location = New System.Drawing.Point(553, 12)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(52, 13)
        Me.Label106.TabIndex = 77
        Me.Label106.Text = "Hasta dia"
        Me.vfechalistados1.Location = New System.Drawing.Point(393, 9)
        Me.vfechalistados1.Name = "vfechalistados1"
        Me.vfechalistados1.Size = New System.Drawing.Size(93, 20)
        Me.vfechalistados1.TabIndex = 76
        Me.Label107.AutoSize = True
        Me.Label107.BackColor = System.Drawing.Color.Transparent
        Me.Label107.ForeColor = System.Drawing.Color.Black
        Me.Label107.Location = New System.Drawing.Point(332, 12)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(55, 13)
        Me.Label107.TabIndex = 75
        Me.Label107.Text = "Desde dia"
        Me.vmc1.Location = New System.Drawing.Point(356, 34)
        Me.vmc1.Name = "vmc1"
        Me.vmc1.TabIndex = 74
        Me.vmc1.Visible = False
        Me.la_tpv.FormattingEnabled = True
        Me.la_tpv.Location = New System.Drawing.Point(74, 59)
        Me.la_tpv.Name = "la_tpv"
        Me.la_tpv.Size = New System.Drawing.Size(137, 21)
        Me.la_tpv.TabIndex = 73
        Me.Label108.AutoSize = True
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.ForeColor = System.Drawing.Color.Black
        Me.Label108.Location = New System.Drawing.Point(18, 9)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(133, 13)
        Me.Label108.TabIndex = 72
        Me.Label108.Text = "Mostrar Tickets/Ventas de"
        Me.TabPage2.Controls.Add(Me.Label89)
        Me.TabPage2.Controls.Add(Me.ip_addr)
        Me.TabPage2.Controls.Add(Me.id_joomla)
        Me.TabPage2.Controls.Add(Me.Label84)
        Me.TabPage2.Controls.Add(Me.cf_dni_tutor)
        Me.TabPage2.Controls.Add(Me.Label83)
        Me.TabPage2.Controls.Add(Me.cf_dni_adicional4)
        Me.TabPage2.Controls.Add(Me.Label81)
        Me.TabPage2.Controls.Add(Me.cf_nombre_Adicional4)
        Me.TabPage2.Controls.Add(Me.Label82)
        Me.TabPage2.Controls.Add(Me.cf_dni_adicional3)
        Me.TabPage2.Controls.Add(Me.Label79)
        Me.TabPage2.Controls.Add(Me.cf_nombre_Adicional3)
        Me.TabPage2.Controls.Add(Me.Label80)
        Me.TabPage2.Controls.Add(Me.cf_dni_Adicional2)
        Me.TabPage2.Controls.Add(Me.Label77)
        Me.TabPage2.Controls.Add(Me.cf_nombre_Adicional2)
        Me.TabPage2.Controls.Add(Me.Label78)
        Me.TabPage2.Controls.Add(Me.cf_dni_adicional1)
        Me.TabPage2.Controls.Add(Me.Label76)
        Me.TabPage2.Controls.Add(Me.cf_nombre_Adicional1)
        Me.TabPage2.Controls.Add(Me.Label75)
        Me.TabPage2.Controls.Add(Me.cf_gruposem)
        Me.TabPage2.Controls.Add(Me.cf_grupotrim)
        Me.TabPage2.Controls.Add(Me.cf_sociogm5)
        Me.TabPage2.Controls.Add(Me.cf_sociogm3)
        Me.TabPage2.Controls.Add(Me.cf_importe_Abonado)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.cf_entrena_ps)
        Me.TabPage2.Controls.Add(Me.cf_entrena_pm)
        Me.TabPage2.Controls.Add(Me.cf_asesnutri_ps)
        Me.TabPage2.Controls.Add(Me.cf_Asesnutri_pm)
        Me.TabPage2.Controls.Add(Me.cf_Asesora_entrena_ps)
        Me.TabPage2.Controls.Add(Me.cf_asesora_entrena_pm)
        Me.TabPage2.Controls.Add(Me.cf_sociois)
        Me.TabPage2.Controls.Add(Me.cf_socioit)
        Me.TabPage2.Controls.Add(Me.cf_socioim)
        Me.TabPage2.Controls.Add(Me.cf_bono_m5e)
        Me.TabPage2.Controls.Add(Me.cf_bono_s4e)
        Me.TabPage2.Controls.Add(Me.cf_entrada_1)
        Me.TabPage2.Controls.Add(Me.cf_cuotabonificada)
        Me.TabPage2.Controls.Add(Me.cf_tutor_Acepta)
        Me.TabPage2.Controls.Add(Me.cf_tutor)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.TabPage2.Controls.Add(Me.new_cf)
        Me.TabPage2.Controls.Add(Me.overage)
        Me.TabPage2.Controls.Add(Me.approve)
        Me.TabPage2.Controls.Add(Me.acceptedterms)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1004, 539)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Aux."
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.Label89.AutoSize = True
        Me.Label89.ForeColor = System.Drawing.Color.DarkRed
        Me.Label89.Location = New System.Drawing.Point(12, 492)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(443, 13)
        Me.Label89.TabIndex = 48
        Me.Label89.Text = "Los datos de esta pestaña 'Datos Adicionales' no se pueden modificar desde este f" & _
            "ormulario."
        Me.ip_addr.Location = New System.Drawing.Point(116, 9)
        Me.ip_addr.Name = "ip_addr"
        Me.ip_addr.Size = New System.Drawing.Size(323, 20)
        Me.ip_addr.TabIndex = 47
        Me.id_joomla.Location = New System.Drawing.Point(116, 331)
        Me.id_joomla.Name = "id_joomla"
        Me.id_joomla.Size = New System.Drawing.Size(323, 20)
        Me.id_joomla.TabIndex = 46
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(9, 331)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(54, 13)
        Me.Label84.TabIndex = 45
        Me.Label84.Text = "ID Joomla"
        Me.cf_dni_tutor.Location = New System.Drawing.Point(116, 61)
        Me.cf_dni_tutor.Name = "cf_dni_tutor"
        Me.cf_dni_tutor.Size = New System.Drawing.Size(323, 20)
        Me.cf_dni_tutor.TabIndex = 44
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(9, 61)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(51, 13)
        Me.Label83.TabIndex = 43
        Me.Label83.Text = "Dni Tutor"
        Me.cf_dni_adicional4.Location = New System.Drawing.Point(116, 291)
        Me.cf_dni_adicional4.Name = "cf_dni_adicional4"
        Me.cf_dni_adicional4.Size = New System.Drawing.Size(323, 20)
        Me.cf_dni_adicional4.TabIndex = 42
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(9, 291)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(78, 13)
        Me.Label81.TabIndex = 41
        Me.Label81.Text = "Dni Adicional 4"
        Me.cf_nombre_Adicional4.Location = New System.Drawing.Point(116, 265)
        Me.cf_nombre_Adicional4.Name = "cf_nombre_Adicional4"
        Me.cf_nombre_Adicional4.Size = New System.Drawing.Size(323, 20)
        Me.cf_nombre_Adicional4.TabIndex = 40
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(9, 265)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(99, 13)
        Me.Label82.TabIndex = 39
        Me.Label82.Text = "Nombre Adicional 4"
        Me.cf_dni_adicional3.Location = New System.Drawing.Point(116, 239)
        Me.cf_dni_adicional3.Name = "cf_dni_adicional3"
        Me.cf_dni_adicional3.Size = New System.Drawing.Size(323, 20)
        Me.cf_dni_adicional3.TabIndex = 38
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(9, 239)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(78, 13)
        Me.Label79.TabIndex = 37
        Me.Label79.Text = "Dni Adicional 3"
        Me.cf_nombre_Adicional3.Location = New System.Drawing.Point(116, 213)
        Me.cf_nombre_Adicional3.Name = "cf_nombre_Adicional3"
        Me.cf_nombre_Adicional3.Size = New System.Drawing.Size(323, 20)
        Me.cf_nombre_Adicional3.TabIndex = 36
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(9, 213)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(99, 13)
        Me.Label80.TabIndex = 35
        Me.Label80.Text = "Nombre Adicional 3"
        Me.cf_dni_Adicional2.Location = New System.Drawing.Point(116, 187)
        Me.cf_dni_Adicional2.Name = "cf_dni_Adicional2"
        Me.cf_dni_Adicional2.Size = New System.Drawing.Size(323, 20)
        Me.cf_dni_Adicional2.TabIndex = 34
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(9, 187)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(78, 13)
        Me.Label77.TabIndex = 33
        Me.Label77.Text = "Dni Adicional 2"
        Me.cf_nombre_Adicional2.Location = New System.Drawing.Point(116, 161)
        Me.cf_nombre_Adicional2.Name = "cf_nombre_Adicional2"
        Me.cf_nombre_Adicional2.Size = New System.Drawing.Size(323, 20)
        Me.cf_nombre_Adicional2.TabIndex = 32
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(9, 161)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(99, 13)
        Me.Label78.TabIndex = 31
        Me.Label78.Text = "Nombre Adicional 2"
        Me.cf_dni_adicional1.Location = New System.Drawing.Point(116, 135)
        Me.cf_dni_adicional1.Name = "cf_dni_adicional1"
        Me.cf_dni_adicional1.Size = New System.Drawing.Size(323, 20)
        Me.cf_dni_adicional1.TabIndex = 30
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(9, 135)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(69, 13)
        Me.Label76.TabIndex = 29
        Me.Label76.Text = "Dni Adicional"
        Me.cf_nombre_Adicional1.Location = New System.Drawing.Point(116, 109)
        Me.cf_nombre_Adicional1.Name = "cf_nombre_Adicional1"
        Me.cf_nombre_Adicional1.Size = New System.Drawing.Size(323, 20)
        Me.cf_nombre_Adicional1.TabIndex = 28
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(9, 109)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(90, 13)
        Me.Label75.TabIndex = 27
        Me.Label75.Text = "Nombre Adicional"
        Me.cf_gruposem.AutoSize = True
        Me.cf_gruposem.Location = New System.Drawing.Point(869, 469)
        Me.cf_gruposem.Name = "cf_gruposem"
        Me.cf_gruposem.Size = New System.Drawing.Size(79, 17)
        Me.cf_gruposem.TabIndex = 26
        Me.cf_gruposem.Text = "Grupo Sem"
        Me.cf_gruposem.UseVisualStyleBackColor = True
        Me.cf_grupotrim.AutoSize = True
        Me.cf_grupotrim.Location = New System.Drawing.Point(869, 446)
        Me.cf_grupotrim.Name = "cf_grupotrim"
        Me.cf_grupotrim.Size = New System.Drawing.Size(78, 17)
        Me.cf_grupotrim.TabIndex = 25
        Me.cf_grupotrim.Text = "Grupo Trim"
        Me.cf_grupotrim.UseVisualStyleBackColor = True
        Me.cf_sociogm5.AutoSize = True
        Me.cf_sociogm5.Location = New System.Drawing.Point(869, 423)
        Me.cf_sociogm5.Name = "cf_sociogm5"
        Me.cf_sociogm5.Size = New System.Drawing.Size(76, 17)
        Me.cf_sociogm5.TabIndex = 24
        Me.cf_sociogm5.Text = "Socio gm5"
        Me.cf_sociogm5.UseVisualStyleBackColor = True
        Me.cf_sociogm3.AutoSize = True
        Me.cf_sociogm3.Location = New System.Drawing.Point(869, 400)
        Me.cf_sociogm3.Name = "cf_sociogm3"
        Me.cf_sociogm3.Size = New System.Drawing.Size(76, 17)
        Me.cf_sociogm3.TabIndex = 23
        Me.cf_sociogm3.Text = "Socio gm3"
        Me.cf_sociogm3.UseVisualStyleBackColor = True
        Me.cf_importe_Abonado.Location = New System.Drawing.Point(725, 460)
        Me.cf_importe_Abonado.Name = "cf_importe_Abonado"
        Me.cf_importe_Abonado.Size = New System.Drawing.Size(78, 20)
        Me.cf_importe_Abonado.TabIndex = 22
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(672, 454)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(50, 26)
        Me.Label74.TabIndex = 21
        Me.Label74.Text = "Importe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Abonado"
        Me.cf_entrena_ps.AutoSize = True
        Me.cf_entrena_ps.Location = New System.Drawing.Point(869, 377)
        Me.cf_entrena_ps.Name = "cf_entrena_ps"
        Me.cf_entrena_ps.Size = New System.Drawing.Size(77, 17)
        Me.cf_entrena_ps.TabIndex = 20
        Me.cf_entrena_ps.Text = "Entrena ps"
        Me.cf_entrena_ps.UseVisualStyleBackColor = True
        Me.cf_entrena_pm.AutoSize = True
        Me.cf_entrena_pm.Location = New System.Drawing.Point(869, 354)
        Me.cf_entrena_pm.Name = "cf_entrena_pm"
        Me.cf_entrena_pm.Size = New System.Drawing.Size(80, 17)
        Me.cf_entrena_pm.TabIndex = 19
        Me.cf_entrena_pm.Text = "Entrena pm"
        Me.cf_entrena_pm.UseVisualStyleBackColor = True
        Me.cf_asesnutri_ps.AutoSize = True
        Me.cf_asesnutri_ps.Location = New System.Drawing.Point(869, 331)
        Me.cf_asesnutri_ps.Name = "cf_asesnutri_ps"
        Me.cf_asesnutri_ps.Size = New System.Drawing.Size(101, 17)
        Me.cf_asesnutri_ps.TabIndex = 18
        Me.cf_asesnutri_ps.Text = "Asesora nutri ps"
        Me.cf_asesnutri_ps.UseVisualStyleBackColor = True
        Me.cf_Asesnutri_pm.AutoSize = True
        Me.cf_Asesnutri_pm.Location = New System.Drawing.Point(869, 308)
        Me.cf_Asesnutri_pm.Name = "cf_Asesnutri_pm"
        Me.cf_Asesnutri_pm.Size = New System.Drawing.Size(104, 17)
        Me.cf_Asesnutri_pm.TabIndex = 17
        Me.cf_Asesnutri_pm.Text = "Asesora nutri pm"
        Me.cf_Asesnutri_pm.UseVisualStyleBackColor = True
        Me.cf_Asesora_entrena_ps.AutoSize = True
    End Sub

End Class
