Partial Class tpv
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.idart27.Size = New System.Drawing.Size(45, 13)
        Me.idart27.TabIndex = 146
        Me.idart27.Text = "Label23"
        Me.idart27.Visible = False
        Me.idart26.AutoSize = True
        Me.idart26.Location = New System.Drawing.Point(707, 265)
        Me.idart26.Name = "idart26"
        Me.idart26.Size = New System.Drawing.Size(45, 13)
        Me.idart26.TabIndex = 145
        Me.idart26.Text = "Label24"
        Me.idart26.Visible = False
        Me.idart25.AutoSize = True
        Me.idart25.Location = New System.Drawing.Point(637, 265)
        Me.idart25.Name = "idart25"
        Me.idart25.Size = New System.Drawing.Size(45, 13)
        Me.idart25.TabIndex = 144
        Me.idart25.Text = "Label25"
        Me.idart25.Visible = False
        Me.idart24.AutoSize = True
        Me.idart24.Location = New System.Drawing.Point(556, 265)
        Me.idart24.Name = "idart24"
        Me.idart24.Size = New System.Drawing.Size(45, 13)
        Me.idart24.TabIndex = 143
        Me.idart24.Text = "Label26"
        Me.idart24.Visible = False
        Me.idart23.AutoSize = True
        Me.idart23.Location = New System.Drawing.Point(476, 268)
        Me.idart23.Name = "idart23"
        Me.idart23.Size = New System.Drawing.Size(45, 13)
        Me.idart23.TabIndex = 142
        Me.idart23.Text = "Label27"
        Me.idart23.Visible = False
        Me.idart22.AutoSize = True
        Me.idart22.Location = New System.Drawing.Point(401, 268)
        Me.idart22.Name = "idart22"
        Me.idart22.Size = New System.Drawing.Size(45, 13)
        Me.idart22.TabIndex = 141
        Me.idart22.Text = "Label28"
        Me.idart22.Visible = False
        Me.idart21.AutoSize = True
        Me.idart21.Location = New System.Drawing.Point(327, 268)
        Me.idart21.Name = "idart21"
        Me.idart21.Size = New System.Drawing.Size(45, 13)
        Me.idart21.TabIndex = 140
        Me.idart21.Text = "Label29"
        Me.idart21.Visible = False
        Me.idart20.AutoSize = True
        Me.idart20.Location = New System.Drawing.Point(257, 268)
        Me.idart20.Name = "idart20"
        Me.idart20.Size = New System.Drawing.Size(39, 13)
        Me.idart20.TabIndex = 139
        Me.idart20.Text = "Label2"
        Me.idart20.Visible = False
        Me.idart39.AutoSize = True
        Me.idart39.Location = New System.Drawing.Point(952, 343)
        Me.idart39.Name = "idart39"
        Me.idart39.Size = New System.Drawing.Size(45, 13)
        Me.idart39.TabIndex = 158
        Me.idart39.Text = "Label31"
        Me.idart39.Visible = False
        Me.idart38.AutoSize = True
        Me.idart38.Location = New System.Drawing.Point(871, 343)
        Me.idart38.Name = "idart38"
        Me.idart38.Size = New System.Drawing.Size(45, 13)
        Me.idart38.TabIndex = 157
        Me.idart38.Text = "Label32"
        Me.idart38.Visible = False
        Me.idart37.AutoSize = True
        Me.idart37.Location = New System.Drawing.Point(785, 343)
        Me.idart37.Name = "idart37"
        Me.idart37.Size = New System.Drawing.Size(45, 13)
        Me.idart37.TabIndex = 156
        Me.idart37.Text = "Label33"
        Me.idart37.Visible = False
        Me.idart36.AutoSize = True
        Me.idart36.Location = New System.Drawing.Point(707, 340)
        Me.idart36.Name = "idart36"
        Me.idart36.Size = New System.Drawing.Size(45, 13)
        Me.idart36.TabIndex = 155
        Me.idart36.Text = "Label34"
        Me.idart36.Visible = False
        Me.idart35.AutoSize = True
        Me.idart35.Location = New System.Drawing.Point(637, 340)
        Me.idart35.Name = "idart35"
        Me.idart35.Size = New System.Drawing.Size(45, 13)
        Me.idart35.TabIndex = 154
        Me.idart35.Text = "Label35"
        Me.idart35.Visible = False
        Me.idart34.AutoSize = True
        Me.idart34.Location = New System.Drawing.Point(556, 340)
        Me.idart34.Name = "idart34"
        Me.idart34.Size = New System.Drawing.Size(45, 13)
        Me.idart34.TabIndex = 153
        Me.idart34.Text = "Label36"
        Me.idart34.Visible = False
        Me.idart33.AutoSize = True
        Me.idart33.Location = New System.Drawing.Point(476, 343)
        Me.idart33.Name = "idart33"
        Me.idart33.Size = New System.Drawing.Size(45, 13)
        Me.idart33.TabIndex = 152
        Me.idart33.Text = "Label37"
        Me.idart33.Visible = False
        Me.idart32.AutoSize = True
        Me.idart32.Location = New System.Drawing.Point(401, 343)
        Me.idart32.Name = "idart32"
        Me.idart32.Size = New System.Drawing.Size(45, 13)
        Me.idart32.TabIndex = 151
        Me.idart32.Text = "Label38"
        Me.idart32.Visible = False
        Me.idart31.AutoSize = True
        Me.idart31.Location = New System.Drawing.Point(327, 343)
        Me.idart31.Name = "idart31"
        Me.idart31.Size = New System.Drawing.Size(45, 13)
        Me.idart31.TabIndex = 150
        Me.idart31.Text = "Label39"
        Me.idart31.Visible = False
        Me.idart30.AutoSize = True
        Me.idart30.Location = New System.Drawing.Point(257, 343)
        Me.idart30.Name = "idart30"
        Me.idart30.Size = New System.Drawing.Size(39, 13)
        Me.idart30.TabIndex = 149
        Me.idart30.Text = "Label2"
        Me.idart30.Visible = False
        '
        'h_dia
        '
        Me.h_dia.Location = New System.Drawing.Point(888, 596)
        Me.h_dia.Name = "h_dia"
        Me.h_dia.Size = New System.Drawing.Size(110, 20)
        Me.h_dia.TabIndex = 160
        Me.h_dia.Visible = False
        '
        'd_semana
        '
        Me.d_semana.Location = New System.Drawing.Point(888, 570)
        Me.d_semana.Name = "d_semana"
        Me.d_semana.Size = New System.Drawing.Size(110, 20)
        Me.d_semana.TabIndex = 161
        Me.d_semana.Visible = False
        '
        'nfamilia
        '
        Me.nfamilia.Location = New System.Drawing.Point(897, 622)
        Me.nfamilia.Name = "nfamilia"
        Me.nfamilia.Size = New System.Drawing.Size(100, 20)
        Me.nfamilia.TabIndex = 163
        Me.nfamilia.Visible = False
        '
        'dto
        '
        Me.dto.Location = New System.Drawing.Point(897, 649)
        Me.dto.Name = "dto"
        Me.dto.Size = New System.Drawing.Size(100, 20)
        Me.dto.TabIndex = 164
        Me.dto.Visible = False
        '
        'fecha
        '
        Me.fecha.Location = New System.Drawing.Point(898, 544)
        Me.fecha.Name = "fecha"
        Me.fecha.Size = New System.Drawing.Size(100, 20)
        Me.fecha.TabIndex = 165
        Me.fecha.Visible = False
        '
        'ps
        '
        Me.ps.Location = New System.Drawing.Point(316, 564)
        Me.ps.Name = "ps"
        Me.ps.Size = New System.Drawing.Size(45, 20)
        Me.ps.TabIndex = 166
        Me.ps.Visible = False
        '
        'pc
        '
        Me.pc.Location = New System.Drawing.Point(367, 564)
        Me.pc.Name = "pc"
        Me.pc.Size = New System.Drawing.Size(45, 20)
        Me.pc.TabIndex = 167
        Me.pc.Visible = False
        '
        'tps
        '
        Me.tps.Location = New System.Drawing.Point(418, 564)
        Me.tps.Name = "tps"
        Me.tps.Size = New System.Drawing.Size(45, 20)
        Me.tps.TabIndex = 168
        Me.tps.Visible = False
        '
        'tpc
        '
        Me.tpc.Location = New System.Drawing.Point(468, 564)
        Me.tpc.Name = "tpc"
        Me.tpc.Size = New System.Drawing.Size(45, 20)
        Me.tpc.TabIndex = 169
        Me.tpc.Visible = False
        '
        'cps
        '
        Me.cps.Location = New System.Drawing.Point(519, 564)
        Me.cps.Name = "cps"
        Me.cps.Size = New System.Drawing.Size(45, 20)
        Me.cps.TabIndex = 170
        Me.cps.Visible = False
        '
        'cpc
        '
        Me.cpc.Location = New System.Drawing.Point(570, 564)
        Me.cpc.Name = "cpc"
        Me.cpc.Size = New System.Drawing.Size(45, 20)
        Me.cpc.TabIndex = 171
        Me.cpc.Visible = False
        '
        'pis
        '
        Me.pis.Location = New System.Drawing.Point(395, 595)
        Me.pis.Name = "pis"
        Me.pis.Size = New System.Drawing.Size(46, 20)
        Me.pis.TabIndex = 172
        Me.pis.Visible = False
        '
        'pic
        '
        Me.pic.Location = New System.Drawing.Point(460, 595)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(46, 20)
        Me.pic.TabIndex = 173
        Me.pic.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(5, 29)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(290, 307)
        Me.DataGridView1.TabIndex = 174
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(15, 419)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 18)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "Total:"
        '
        'total
        '
        Me.total.AutoSize = True
        Me.total.BackColor = System.Drawing.Color.Transparent
        Me.total.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total.ForeColor = System.Drawing.Color.Red
        Me.total.Location = New System.Drawing.Point(62, 404)
        Me.total.Name = "total"
        Me.total.Size = New System.Drawing.Size(88, 39)
        Me.total.TabIndex = 176
        Me.total.Text = "0,00"
        Me.total.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nt
        '
        Me.nt.Location = New System.Drawing.Point(714, 516)
        Me.nt.Name = "nt"
        Me.nt.Size = New System.Drawing.Size(100, 20)
        Me.nt.TabIndex = 181
        Me.nt.Visible = False
        '
        'saldo
        '
        Me.saldo.Location = New System.Drawing.Point(464, 446)
        Me.saldo.Name = "saldo"
        Me.saldo.Size = New System.Drawing.Size(28, 20)
        Me.saldo.TabIndex = 182
        Me.saldo.Visible = False
        '
        'puntos
        '
        Me.puntos.Location = New System.Drawing.Point(498, 446)
        Me.puntos.Name = "puntos"
        Me.puntos.Size = New System.Drawing.Size(27, 20)
        Me.puntos.TabIndex = 183
        Me.puntos.Visible = False
        '
        'tcli
        '
        Me.tcli.Location = New System.Drawing.Point(533, 446)
        Me.tcli.Name = "tcli"
        Me.tcli.Size = New System.Drawing.Size(27, 20)
        Me.tcli.TabIndex = 184
        Me.tcli.Visible = False
        '
        'ntc
        '
        Me.ntc.Location = New System.Drawing.Point(569, 446)
        Me.ntc.Name = "ntc"
        Me.ntc.Size = New System.Drawing.Size(27, 20)
        Me.ntc.TabIndex = 185
        Me.ntc.Visible = False
        '
        'activoc
        '
        Me.activoc.Location = New System.Drawing.Point(431, 446)
        Me.activoc.Name = "activoc"
        Me.activoc.Size = New System.Drawing.Size(27, 20)
        Me.activoc.TabIndex = 186
        Me.activoc.Visible = False
        '
        'codcli
        '
        Me.codcli.Location = New System.Drawing.Point(602, 446)
        Me.codcli.Name = "codcli"
        Me.codcli.Size = New System.Drawing.Size(27, 20)
        Me.codcli.TabIndex = 187
        Me.codcli.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(11, 388)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 188
        Me.Label1.Text = "Cliente:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(141, 388)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "Saldo:"
        '
        'scli
        '
        Me.scli.AutoSize = True
        Me.scli.BackColor = System.Drawing.Color.Transparent
        Me.scli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scli.ForeColor = System.Drawing.Color.DimGray
        Me.scli.Location = New System.Drawing.Point(174, 388)
        Me.scli.Name = "scli"
        Me.scli.Size = New System.Drawing.Size(32, 13)
        Me.scli.TabIndex = 191
        Me.scli.Text = "0,00"
        '
        'ncli
        '
        Me.ncli.AutoSize = True
        Me.ncli.BackColor = System.Drawing.Color.Transparent
        Me.ncli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ncli.ForeColor = System.Drawing.Color.DimGray
        Me.ncli.Location = New System.Drawing.Point(52, 388)
        Me.ncli.Name = "ncli"
        Me.ncli.Size = New System.Drawing.Size(54, 13)
        Me.ncli.TabIndex = 190
        Me.ncli.Text = "Ninguno"
        '
        'codcam
        '
        Me.codcam.Location = New System.Drawing.Point(446, 516)
        Me.codcam.Name = "codcam"
        Me.codcam.Size = New System.Drawing.Size(27, 20)
        Me.codcam.TabIndex = 192
        Me.codcam.Visible = False
        '
        'formapago
        '
        Me.formapago.Location = New System.Drawing.Point(660, 564)
        Me.formapago.Name = "formapago"
        Me.formapago.Size = New System.Drawing.Size(100, 20)
        Me.formapago.TabIndex = 193
        Me.formapago.Visible = False
        '
        'tipooperacion
        '
        Me.tipooperacion.Location = New System.Drawing.Point(575, 590)
        Me.tipooperacion.Name = "tipooperacion"
        Me.tipooperacion.Size = New System.Drawing.Size(100, 20)
        Me.tipooperacion.TabIndex = 194
        Me.tipooperacion.Visible = False
        '
        'ndto
        '
        Me.ndto.AutoSize = True
        Me.ndto.BackColor = System.Drawing.Color.Transparent
        Me.ndto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ndto.ForeColor = System.Drawing.Color.DimGray
        Me.ndto.Location = New System.Drawing.Point(265, 388)
        Me.ndto.Name = "ndto"
        Me.ndto.Size = New System.Drawing.Size(14, 13)
        Me.ndto.TabIndex = 196
        Me.ndto.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(236, 388)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 195
        Me.Label5.Text = "Dto:"
        '
        'imp_sdto
        '
        Me.imp_sdto.Location = New System.Drawing.Point(209, 413)
        Me.imp_sdto.Name = "imp_sdto"
        Me.imp_sdto.Size = New System.Drawing.Size(30, 20)
        Me.imp_sdto.TabIndex = 197
        Me.imp_sdto.Visible = False
        '
        'andto
        '
        Me.andto.AutoSize = True
        Me.andto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.andto.ForeColor = System.Drawing.Color.DimGray
        Me.andto.Location = New System.Drawing.Point(257, 20)
        Me.andto.Name = "andto"
        Me.andto.Size = New System.Drawing.Size(14, 13)
        Me.andto.TabIndex = 203
        Me.andto.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(229, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 202
        Me.Label6.Text = "Dto:"
        '
        'ascli
        '
        Me.ascli.AutoSize = True
        Me.ascli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ascli.ForeColor = System.Drawing.Color.DimGray
        Me.ascli.Location = New System.Drawing.Point(167, 20)
        Me.ascli.Name = "ascli"
        Me.ascli.Size = New System.Drawing.Size(32, 13)
        Me.ascli.TabIndex = 201
        Me.ascli.Text = "0,00"
        '
        'ancli
        '
        Me.ancli.AutoSize = True
        Me.ancli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ancli.ForeColor = System.Drawing.Color.DimGray
        Me.ancli.Location = New System.Drawing.Point(43, 20)
        Me.ancli.Name = "ancli"
        Me.ancli.Size = New System.Drawing.Size(54, 13)
        Me.ancli.TabIndex = 200
        Me.ancli.Text = "Ninguno"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(134, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 199
        Me.Label9.Text = "Saldo:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(3, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 198
        Me.Label10.Text = "Cliente:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.vueltas)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.atotal)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.andto)
        Me.Panel1.Controls.Add(Me.ancli)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.ascli)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Location = New System.Drawing.Point(6, 341)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(289, 44)
        Me.Panel1.TabIndex = 204
        '
        'vueltas
        '
        Me.vueltas.AutoSize = True
        Me.vueltas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vueltas.ForeColor = System.Drawing.Color.Black
        Me.vueltas.Location = New System.Drawing.Point(222, 1)
        Me.vueltas.Name = "vueltas"
        Me.vueltas.Size = New System.Drawing.Size(32, 13)
        Me.vueltas.TabIndex = 207
        Me.vueltas.Text = "0,00"
        Me.vueltas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(173, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 206
        Me.Label15.Text = "Vueltas:"
        '
        'atotal
        '
        Me.atotal.AutoSize = True
        Me.atotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atotal.ForeColor = System.Drawing.Color.Black
        Me.atotal.Location = New System.Drawing.Point(105, 1)
        Me.atotal.Name = "atotal"
        Me.atotal.Size = New System.Drawing.Size(32, 13)
        Me.atotal.TabIndex = 205
        Me.atotal.Text = "0,00"
        Me.atotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(70, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 204
        Me.Label13.Text = "Total:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ForeColor = System.Drawing.SystemColors.Info
        Me.Label11.Location = New System.Drawing.Point(-1, -1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Ultimo Ticket"
        '
        'cant
        '
        Me.cant.Location = New System.Drawing.Point(579, 521)
        Me.cant.Name = "cant"
        Me.cant.Size = New System.Drawing.Size(30, 20)
        Me.cant.TabIndex = 206
        Me.cant.Visible = False
        '
        'cantpri
        '
        Me.cantpri.Location = New System.Drawing.Point(543, 521)
        Me.cantpri.Name = "cantpri"
        Me.cantpri.Size = New System.Drawing.Size(30, 20)
        Me.cantpri.TabIndex = 207
        Me.cantpri.Text = "1"
        Me.cantpri.Visible = False
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView2.Location = New System.Drawing.Point(607, 480)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView2.Size = New System.Drawing.Size(240, 121)
        Me.DataGridView2.TabIndex = 208
        Me.DataGridView2.Visible = False
        '
        'impfp1
        '
        Me.impfp1.AutoSize = True
        Me.impfp1.Location = New System.Drawing.Point(263, 528)
        Me.impfp1.Name = "impfp1"
        Me.impfp1.Size = New System.Drawing.Size(39, 13)
        Me.impfp1.TabIndex = 214
        Me.impfp1.Text = "Label4"
        Me.impfp1.Visible = False
        '
        'impfp2
        '
        Me.impfp2.AutoSize = True
        Me.impfp2.Location = New System.Drawing.Point(313, 524)
        Me.impfp2.Name = "impfp2"
        Me.impfp2.Size = New System.Drawing.Size(39, 13)
        Me.impfp2.TabIndex = 215
        Me.impfp2.Text = "Label4"
        Me.impfp2.Visible = False
        '
        'nempresa
        '
        Me.nempresa.BackColor = System.Drawing.Color.Transparent
        Me.nempresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nempresa.ForeColor = System.Drawing.Color.DimGray
        Me.nempresa.Location = New System.Drawing.Point(81, 0)
        Me.nempresa.Name = "nempresa"
        Me.nempresa.Size = New System.Drawing.Size(407, 31)
        Me.nempresa.TabIndex = 221
        Me.nempresa.Text = "Empresa"
        Me.nempresa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nif
        '
        Me.nif.BackColor = System.Drawing.Color.Transparent
        Me.nif.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nif.ForeColor = System.Drawing.Color.Black
        Me.nif.Location = New System.Drawing.Point(332, 32)
        Me.nif.Name = "nif"
        Me.nif.Size = New System.Drawing.Size(66, 12)
        Me.nif.TabIndex = 222
        Me.nif.Text = "Nif"
        Me.nif.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'direccion
        '
        Me.direccion.BackColor = System.Drawing.Color.Transparent
        Me.direccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.direccion.ForeColor = System.Drawing.Color.Black
        Me.direccion.Location = New System.Drawing.Point(105, 31)
        Me.direccion.Name = "direccion"
        Me.direccion.Size = New System.Drawing.Size(224, 13)
        Me.direccion.TabIndex = 223
        Me.direccion.Text = "Direccion"
        Me.direccion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'telefono
        '
        Me.telefono.BackColor = System.Drawing.Color.Transparent
        Me.telefono.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.telefono.ForeColor = System.Drawing.Color.Black
        Me.telefono.Location = New System.Drawing.Point(402, 31)
        Me.telefono.Name = "telefono"
        Me.telefono.Size = New System.Drawing.Size(71, 13)
        Me.telefono.TabIndex = 224
        Me.telefono.Text = "Telefono"
        Me.telefono.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(500, 656)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 7)
        Me.Label14.TabIndex = 228
        Me.Label14.Text = "Software - Biometria - Seguridad"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(522, 639)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 16)
        Me.Label16.TabIndex = 227
        Me.Label16.Text = "VelneNix"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(507, 604)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(99, 22)
        Me.Label17.TabIndex = 229
        Me.Label17.Text = "BS PRO 2"
        '
        'tiene_Cajon
        '
        Me.tiene_Cajon.Location = New System.Drawing.Point(1013, 470)
        Me.tiene_Cajon.Name = "tiene_Cajon"
        Me.tiene_Cajon.Size = New System.Drawing.Size(18, 20)
        Me.tiene_Cajon.TabIndex = 231
        Me.tiene_Cajon.Visible = False
        '
        'imprimir_Ticket_Aut
        '
        Me.imprimir_Ticket_Aut.Location = New System.Drawing.Point(1013, 492)
        Me.imprimir_Ticket_Aut.Name = "imprimir_Ticket_Aut"
        Me.imprimir_Ticket_Aut.Size = New System.Drawing.Size(18, 20)
        Me.imprimir_Ticket_Aut.TabIndex = 232
        Me.imprimir_Ticket_Aut.Visible = False
        '
        'tiene_impre_coci
        '
        Me.tiene_impre_coci.Location = New System.Drawing.Point(1013, 515)
        Me.tiene_impre_coci.Name = "tiene_impre_coci"
        Me.tiene_impre_coci.Size = New System.Drawing.Size(18, 20)
        Me.tiene_impre_coci.TabIndex = 233
        Me.tiene_impre_coci.Visible = False
        '
        'impri_Auto_tick_coci
        '
        Me.impri_Auto_tick_coci.Location = New System.Drawing.Point(1014, 538)
        Me.impri_Auto_tick_coci.Name = "impri_Auto_tick_coci"
        Me.impri_Auto_tick_coci.Size = New System.Drawing.Size(18, 20)
        Me.impri_Auto_tick_coci.TabIndex = 234
        Me.impri_Auto_tick_coci.Visible = False
        '
        'n_impre_coci
        '
        Me.n_impre_coci.Location = New System.Drawing.Point(1012, 564)
        Me.n_impre_coci.Name = "n_impre_coci"
        Me.n_impre_coci.Size = New System.Drawing.Size(20, 20)
        Me.n_impre_coci.TabIndex = 235
        Me.n_impre_coci.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.vueltas2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.atotal2)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.andto2)
        Me.GroupBox1.Controls.Add(Me.ancli2)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.ascli2)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(266, 103)
        Me.GroupBox1.TabIndex = 236
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ultimo Ticket"
        Me.GroupBox1.Visible = False
        '
        'vueltas2
        '
        Me.vueltas2.AutoSize = True
        Me.vueltas2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vueltas2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.vueltas2.Location = New System.Drawing.Point(185, 16)
        Me.vueltas2.Name = "vueltas2"
        Me.vueltas2.Size = New System.Drawing.Size(40, 18)
        Me.vueltas2.TabIndex = 217
        Me.vueltas2.Text = "0,00"
        Me.vueltas2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(130, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 216
        Me.Label7.Text = "Vueltas:"
        '
        'atotal2
        '
        Me.atotal2.AutoSize = True
        Me.atotal2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atotal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.atotal2.Location = New System.Drawing.Point(48, 16)
        Me.atotal2.Name = "atotal2"
        Me.atotal2.Size = New System.Drawing.Size(40, 18)
        Me.atotal2.TabIndex = 215
        Me.atotal2.Text = "0,00"
        Me.atotal2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label12.Location = New System.Drawing.Point(6, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 15)
        Me.Label12.TabIndex = 214
        Me.Label12.Text = "Total:"
        '
        'andto2
        '
        Me.andto2.AutoSize = True
        Me.andto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.andto2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.andto2.Location = New System.Drawing.Point(168, 61)
        Me.andto2.Name = "andto2"
        Me.andto2.Size = New System.Drawing.Size(17, 18)
        Me.andto2.TabIndex = 213
        Me.andto2.Text = "0"
        '
        'ancli2
        '
        Me.ancli2.AutoSize = True
        Me.ancli2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ancli2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ancli2.Location = New System.Drawing.Point(66, 38)
        Me.ancli2.Name = "ancli2"
        Me.ancli2.Size = New System.Drawing.Size(70, 18)
        Me.ancli2.TabIndex = 210
        Me.ancli2.Text = "Ninguno"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(139, 61)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 15)
        Me.Label20.TabIndex = 212
        Me.Label20.Text = "Dto:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label21.Location = New System.Drawing.Point(6, 38)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 15)
        Me.Label21.TabIndex = 208
        Me.Label21.Text = "Cliente:"
        '
        'ascli2
        '
        Me.ascli2.AutoSize = True
        Me.ascli2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ascli2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ascli2.Location = New System.Drawing.Point(52, 61)
        Me.ascli2.Name = "ascli2"
        Me.ascli2.Size = New System.Drawing.Size(40, 18)
        Me.ascli2.TabIndex = 211
        Me.ascli2.Text = "0,00"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label23.Location = New System.Drawing.Point(6, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 15)
        Me.Label23.TabIndex = 209
        Me.Label23.Text = "Saldo:"
        '
        'puerto_cajon
        '
        Me.puerto_cajon.Location = New System.Drawing.Point(1014, 587)
        Me.puerto_cajon.Name = "puerto_cajon"
        Me.puerto_cajon.Size = New System.Drawing.Size(18, 20)
        Me.puerto_cajon.TabIndex = 237
        Me.puerto_cajon.Visible = False
        '
        'toti
        '
        Me.toti.Location = New System.Drawing.Point(1006, 397)
        Me.toti.Name = "toti"
        Me.toti.Size = New System.Drawing.Size(18, 20)
        Me.toti.TabIndex = 243
        Me.toti.Visible = False
        '
        'totr
        '
        Me.totr.Location = New System.Drawing.Point(1003, 398)
        Me.totr.Name = "totr"
        Me.totr.Size = New System.Drawing.Size(20, 20)
        Me.totr.TabIndex = 242
        Me.totr.Visible = False
        '
        'totvh
        '
        Me.totvh.Location = New System.Drawing.Point(1005, 372)
        Me.totvh.Name = "totvh"
        Me.totvh.Size = New System.Drawing.Size(18, 20)
        Me.totvh.TabIndex = 241
        Me.totvh.Visible = False
        '
        'totvt
        '
        Me.totvt.Location = New System.Drawing.Point(1004, 349)
        Me.totvt.Name = "totvt"
        Me.totvt.Size = New System.Drawing.Size(18, 20)
        Me.totvt.TabIndex = 240
        Me.totvt.Visible = False
        '
        'totvc
        '
        Me.totvc.Location = New System.Drawing.Point(1004, 326)
        Me.totvc.Name = "totvc"
        Me.totvc.Size = New System.Drawing.Size(18, 20)
        Me.totvc.TabIndex = 239
        Me.totvc.Visible = False
        '
        'totti
        '
        Me.totti.Location = New System.Drawing.Point(1004, 304)
        Me.totti.Name = "totti"
        Me.totti.Size = New System.Drawing.Size(18, 20)
        Me.totti.TabIndex = 238
        Me.totti.Visible = False
        '
        'sesion_arqueo
        '
        Me.sesion_arqueo.Location = New System.Drawing.Point(1004, 444)
        Me.sesion_arqueo.Name = "sesion_arqueo"
        Me.sesion_arqueo.Size = New System.Drawing.Size(18, 20)
        Me.sesion_arqueo.TabIndex = 244
        Me.sesion_arqueo.Visible = False
        '
        'impr_arqueo_auto
        '
        Me.impr_arqueo_auto.Location = New System.Drawing.Point(1003, 278)
        Me.impr_arqueo_auto.Name = "impr_arqueo_auto"
        Me.impr_arqueo_auto.Size = New System.Drawing.Size(18, 20)
        Me.impr_arqueo_auto.TabIndex = 245
        Me.impr_arqueo_auto.Visible = False
        '
        'en_invitacion
        '
        Me.en_invitacion.Location = New System.Drawing.Point(1004, 257)
        Me.en_invitacion.Name = "en_invitacion"
        Me.en_invitacion.Size = New System.Drawing.Size(18, 20)
        Me.en_invitacion.TabIndex = 246
        Me.en_invitacion.Visible = False
        '
        'Pu
        '
        Me.Pu.AutoSize = True
        Me.Pu.BackColor = System.Drawing.Color.White
        Me.Pu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pu.ForeColor = System.Drawing.Color.DarkRed
        Me.Pu.Location = New System.Drawing.Point(842, 7)
        Me.Pu.Name = "Pu"
        Me.Pu.Size = New System.Drawing.Size(80, 13)
        Me.Pu.TabIndex = 247
        Me.Pu.Text = "Precio Unico"
        Me.Pu.Visible = False
        '
        't_pu1
        '
        Me.t_pu1.AutoSize = True
        Me.t_pu1.Location = New System.Drawing.Point(311, 59)
        Me.t_pu1.Name = "t_pu1"
        Me.t_pu1.Size = New System.Drawing.Size(39, 13)
        Me.t_pu1.TabIndex = 248
        Me.t_pu1.Text = "Label4"
        Me.t_pu1.Visible = False
        '
        't_pu2
        '
        Me.t_pu2.AutoSize = True
        Me.t_pu2.Location = New System.Drawing.Point(380, 59)
        Me.t_pu2.Name = "t_pu2"
        Me.t_pu2.Size = New System.Drawing.Size(39, 13)
        Me.t_pu2.TabIndex = 249
        Me.t_pu2.Text = "Label4"
        Me.t_pu2.Visible = False
        '
        't_pu3
        '
        Me.t_pu3.AutoSize = True
        Me.t_pu3.Location = New System.Drawing.Point(454, 59)
        Me.t_pu3.Name = "t_pu3"
        Me.t_pu3.Size = New System.Drawing.Size(39, 13)
        Me.t_pu3.TabIndex = 250
        Me.t_pu3.Text = "Label4"
        Me.t_pu3.Visible = False
        '
        't_pu4
        '
        Me.t_pu4.AutoSize = True
        Me.t_pu4.Location = New System.Drawing.Point(534, 59)
        Me.t_pu4.Name = "t_pu4"
        Me.t_pu4.Size = New System.Drawing.Size(39, 13)
        Me.t_pu4.TabIndex = 251
        Me.t_pu4.Text = "Label4"
        Me.t_pu4.Visible = False
        '
        't_pu5
        '
        Me.t_pu5.AutoSize = True
        Me.t_pu5.Location = New System.Drawing.Point(612, 59)
        Me.t_pu5.Name = "t_pu5"
        Me.t_pu5.Size = New System.Drawing.Size(39, 13)
        Me.t_pu5.TabIndex = 252
        Me.t_pu5.Text = "Label4"
        Me.t_pu5.Visible = False
        '
        't_pu6
        '
        Me.t_pu6.AutoSize = True
        Me.t_pu6.Location = New System.Drawing.Point(690, 59)
        Me.t_pu6.Name = "t_pu6"
        Me.t_pu6.Size = New System.Drawing.Size(39, 13)
        Me.t_pu6.TabIndex = 253
        Me.t_pu6.Text = "Label4"
        Me.t_pu6.Visible = False
        '
        't_pu8
        '
        Me.t_pu8.AutoSize = True
        Me.t_pu8.Location = New System.Drawing.Point(838, 59)
        Me.t_pu8.Name = "t_pu8"
        Me.t_pu8.Size = New System.Drawing.Size(39, 13)
        Me.t_pu8.TabIndex = 254
        Me.t_pu8.Text = "Label4"
        Me.t_pu8.Visible = False
        '
        't_pu7
        '
        Me.t_pu7.AutoSize = True
        Me.t_pu7.Location = New System.Drawing.Point(760, 59)
        Me.t_pu7.Name = "t_pu7"
        Me.t_pu7.Size = New System.Drawing.Size(39, 13)
        Me.t_pu7.TabIndex = 255
        Me.t_pu7.Text = "Label4"
        Me.t_pu7.Visible = False
        '
        't_pu9
        '
        Me.t_pu9.AutoSize = True
        Me.t_pu9.Location = New System.Drawing.Point(914, 59)
        Me.t_pu9.Name = "t_pu9"
        Me.t_pu9.Size = New System.Drawing.Size(39, 13)
        Me.t_pu9.TabIndex = 256
        Me.t_pu9.Text = "Label4"
        Me.t_pu9.Visible = False
        '
        'imp_pu9
        '
        Me.imp_pu9.AutoSize = True
        Me.imp_pu9.Location = New System.Drawing.Point(913, 86)
        Me.imp_pu9.Name = "imp_pu9"
        Me.imp_pu9.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu9.TabIndex = 265
        Me.imp_pu9.Text = "Label4"
        Me.imp_pu9.Visible = False
        '
        'imp_pu7
        '
        Me.imp_pu7.AutoSize = True
        Me.imp_pu7.Location = New System.Drawing.Point(759, 86)
        Me.imp_pu7.Name = "imp_pu7"
        Me.imp_pu7.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu7.TabIndex = 264
        Me.imp_pu7.Text = "Label4"
        Me.imp_pu7.Visible = False
        '
        'imp_pu8
        '
        Me.imp_pu8.AutoSize = True
        Me.imp_pu8.Location = New System.Drawing.Point(837, 86)
        Me.imp_pu8.Name = "imp_pu8"
        Me.imp_pu8.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu8.TabIndex = 263
        Me.imp_pu8.Text = "Label4"
        Me.imp_pu8.Visible = False
        '
        'imp_pu6
        '
        Me.imp_pu6.AutoSize = True
        Me.imp_pu6.Location = New System.Drawing.Point(689, 86)
        Me.imp_pu6.Name = "imp_pu6"
        Me.imp_pu6.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu6.TabIndex = 262
        Me.imp_pu6.Text = "Label4"
        Me.imp_pu6.Visible = False
        '
        'imp_pu5
        '
        Me.imp_pu5.AutoSize = True
        Me.imp_pu5.Location = New System.Drawing.Point(611, 86)
        Me.imp_pu5.Name = "imp_pu5"
        Me.imp_pu5.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu5.TabIndex = 261
        Me.imp_pu5.Text = "Label4"
        Me.imp_pu5.Visible = False
        '
        'imp_pu4
        '
        Me.imp_pu4.AutoSize = True
        Me.imp_pu4.Location = New System.Drawing.Point(533, 86)
        Me.imp_pu4.Name = "imp_pu4"
        Me.imp_pu4.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu4.TabIndex = 260
        Me.imp_pu4.Text = "Label4"
        Me.imp_pu4.Visible = False
        '
        'imp_pu3
        '
        Me.imp_pu3.AutoSize = True
        Me.imp_pu3.Location = New System.Drawing.Point(453, 86)
        Me.imp_pu3.Name = "imp_pu3"
        Me.imp_pu3.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu3.TabIndex = 259
        Me.imp_pu3.Text = "Label4"
        Me.imp_pu3.Visible = False
        '
        'imp_pu2
        '
        Me.imp_pu2.AutoSize = True
        Me.imp_pu2.Location = New System.Drawing.Point(379, 86)
        Me.imp_pu2.Name = "imp_pu2"
        Me.imp_pu2.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu2.TabIndex = 258
        Me.imp_pu2.Text = "Label4"
        Me.imp_pu2.Visible = False
        '
        'imp_pu1
        '
        Me.imp_pu1.AutoSize = True
        Me.imp_pu1.Location = New System.Drawing.Point(310, 86)
        Me.imp_pu1.Name = "imp_pu1"
        Me.imp_pu1.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu1.TabIndex = 257
        Me.imp_pu1.Text = "Label4"
        Me.imp_pu1.Visible = False
        '
        'ide_cama
        '
        Me.ide_cama.Location = New System.Drawing.Point(1003, 231)
        Me.ide_cama.Name = "ide_cama"
        Me.ide_cama.Size = New System.Drawing.Size(18, 20)
        Me.ide_cama.TabIndex = 266
        Me.ide_cama.Visible = False
    End Sub

End Class
