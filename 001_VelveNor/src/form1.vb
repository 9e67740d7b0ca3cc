Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Management
Imports com.dataprotect

Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form1))
        '
        'rp14
        '
        Me.rp14.Name = "rp14"
        Me.rp14.Size = New System.Drawing.Size(100, 20)
        Me.rp14.TabIndex = 148
        Me.rp14.Visible = False
        '
        'ipp14
        '
        Me.ipp14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ipp14.Location = New System.Drawing.Point(326, 622)
        Me.ipp14.Name = "ipp14"
        Me.ipp14.Size = New System.Drawing.Size(100, 20)
        Me.ipp14.TabIndex = 147
        Me.ipp14.Visible = False
        '
        'rp13
        '
        Me.rp13.Location = New System.Drawing.Point(447, 593)
        Me.rp13.Name = "rp13"
        Me.rp13.Size = New System.Drawing.Size(100, 20)
        Me.rp13.TabIndex = 146
        Me.rp13.Visible = False
        '
        'ipp12
        '
        Me.ipp12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ipp12.Location = New System.Drawing.Point(326, 601)
        Me.ipp12.Name = "ipp12"
        Me.ipp12.Size = New System.Drawing.Size(100, 20)
        Me.ipp12.TabIndex = 145
        Me.ipp12.Visible = False
        '
        'conv_hex_8
        '
        Me.conv_hex_8.Location = New System.Drawing.Point(553, 498)
        Me.conv_hex_8.Name = "conv_hex_8"
        Me.conv_hex_8.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_8.TabIndex = 158
        Me.conv_hex_8.Text = "0"
        Me.conv_hex_8.Visible = False
        '
        'conv_hex_7
        '
        Me.conv_hex_7.Location = New System.Drawing.Point(553, 476)
        Me.conv_hex_7.Name = "conv_hex_7"
        Me.conv_hex_7.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_7.TabIndex = 157
        Me.conv_hex_7.Text = "0"
        Me.conv_hex_7.Visible = False
        '
        'conv_hex_6
        '
        Me.conv_hex_6.Location = New System.Drawing.Point(553, 455)
        Me.conv_hex_6.Name = "conv_hex_6"
        Me.conv_hex_6.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_6.TabIndex = 156
        Me.conv_hex_6.Text = "0"
        Me.conv_hex_6.Visible = False
        '
        'conv_hex_5
        '
        Me.conv_hex_5.Location = New System.Drawing.Point(553, 433)
        Me.conv_hex_5.Name = "conv_hex_5"
        Me.conv_hex_5.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_5.TabIndex = 155
        Me.conv_hex_5.Text = "0"
        Me.conv_hex_5.Visible = False
        '
        'conv_hex_12
        '
        Me.conv_hex_12.Location = New System.Drawing.Point(553, 585)
        Me.conv_hex_12.Name = "conv_hex_12"
        Me.conv_hex_12.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_12.TabIndex = 162
        Me.conv_hex_12.Text = "0"
        Me.conv_hex_12.Visible = False
        '
        'conv_hex_11
        '
        Me.conv_hex_11.Location = New System.Drawing.Point(553, 563)
        Me.conv_hex_11.Name = "conv_hex_11"
        Me.conv_hex_11.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_11.TabIndex = 161
        Me.conv_hex_11.Text = "0"
        Me.conv_hex_11.Visible = False
        '
        'conv_hex_10
        '
        Me.conv_hex_10.Location = New System.Drawing.Point(553, 542)
        Me.conv_hex_10.Name = "conv_hex_10"
        Me.conv_hex_10.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_10.TabIndex = 160
        Me.conv_hex_10.Text = "0"
        Me.conv_hex_10.Visible = False
        '
        'conv_hex_9
        '
        Me.conv_hex_9.Location = New System.Drawing.Point(553, 520)
        Me.conv_hex_9.Name = "conv_hex_9"
        Me.conv_hex_9.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_9.TabIndex = 159
        Me.conv_hex_9.Text = "0"
        Me.conv_hex_9.Visible = False
        '
        'conv_hex_15
        '
        Me.conv_hex_15.Location = New System.Drawing.Point(553, 652)
        Me.conv_hex_15.Name = "conv_hex_15"
        Me.conv_hex_15.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_15.TabIndex = 165
        Me.conv_hex_15.Text = "0"
        Me.conv_hex_15.Visible = False
        '
        'conv_hex_14
        '
        Me.conv_hex_14.Location = New System.Drawing.Point(553, 631)
        Me.conv_hex_14.Name = "conv_hex_14"
        Me.conv_hex_14.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_14.TabIndex = 164
        Me.conv_hex_14.Text = "0"
        Me.conv_hex_14.Visible = False
        '
        'conv_hex_13
        '
        Me.conv_hex_13.Location = New System.Drawing.Point(553, 609)
        Me.conv_hex_13.Name = "conv_hex_13"
        Me.conv_hex_13.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_13.TabIndex = 163
        Me.conv_hex_13.Text = "0"
        Me.conv_hex_13.Visible = False
        '
        'segaper5
        '
        Me.segaper5.Location = New System.Drawing.Point(659, 429)
        Me.segaper5.Name = "segaper5"
        Me.segaper5.Size = New System.Drawing.Size(100, 20)
        Me.segaper5.TabIndex = 166
        Me.segaper5.Text = "10"
        Me.segaper5.Visible = False
        '
        'segaper10
        '
        Me.segaper10.Location = New System.Drawing.Point(659, 536)
        Me.segaper10.Name = "segaper10"
        Me.segaper10.Size = New System.Drawing.Size(100, 20)
        Me.segaper10.TabIndex = 171
        Me.segaper10.Text = "10"
        Me.segaper10.Visible = False
        '
        'segaper9
        '
        Me.segaper9.Location = New System.Drawing.Point(659, 515)
        Me.segaper9.Name = "segaper9"
        Me.segaper9.Size = New System.Drawing.Size(100, 20)
        Me.segaper9.TabIndex = 170
        Me.segaper9.Text = "10"
        Me.segaper9.Visible = False
        '
        'segaper8
        '
        Me.segaper8.Location = New System.Drawing.Point(659, 494)
        Me.segaper8.Name = "segaper8"
        Me.segaper8.Size = New System.Drawing.Size(100, 20)
        Me.segaper8.TabIndex = 169
        Me.segaper8.Text = "10"
        Me.segaper8.Visible = False
        '
        'segaper7
        '
        Me.segaper7.Location = New System.Drawing.Point(659, 472)
        Me.segaper7.Name = "segaper7"
        Me.segaper7.Size = New System.Drawing.Size(100, 20)
        Me.segaper7.TabIndex = 168
        Me.segaper7.Text = "10"
        Me.segaper7.Visible = False
        '
        'segaper6
        '
        Me.segaper6.Location = New System.Drawing.Point(659, 451)
        Me.segaper6.Name = "segaper6"
        Me.segaper6.Size = New System.Drawing.Size(100, 20)
        Me.segaper6.TabIndex = 167
        Me.segaper6.Text = "10"
        Me.segaper6.Visible = False
        '
        'segaper15
        '
        Me.segaper15.Location = New System.Drawing.Point(659, 644)
        Me.segaper15.Name = "segaper15"
        Me.segaper15.Size = New System.Drawing.Size(100, 20)
        Me.segaper15.TabIndex = 176
        Me.segaper15.Text = "10"
        Me.segaper15.Visible = False
        '
        'segaper14
        '
        Me.segaper14.Location = New System.Drawing.Point(659, 623)
        Me.segaper14.Name = "segaper14"
        Me.segaper14.Size = New System.Drawing.Size(100, 20)
        Me.segaper14.TabIndex = 175
        Me.segaper14.Text = "10"
        Me.segaper14.Visible = False
        '
        'segaper13
        '
        Me.segaper13.Location = New System.Drawing.Point(659, 602)
        Me.segaper13.Name = "segaper13"
        Me.segaper13.Size = New System.Drawing.Size(100, 20)
        Me.segaper13.TabIndex = 174
        Me.segaper13.Text = "10"
        Me.segaper13.Visible = False
        '
        'segaper12
        '
        Me.segaper12.Location = New System.Drawing.Point(659, 580)
        Me.segaper12.Name = "segaper12"
        Me.segaper12.Size = New System.Drawing.Size(100, 20)
        Me.segaper12.TabIndex = 173
        Me.segaper12.Text = "10"
        Me.segaper12.Visible = False
        '
        'segaper11
        '
        Me.segaper11.Location = New System.Drawing.Point(659, 559)
        Me.segaper11.Name = "segaper11"
        Me.segaper11.Size = New System.Drawing.Size(100, 20)
        Me.segaper11.TabIndex = 172
        Me.segaper11.Text = "10"
        Me.segaper11.Visible = False
        '
        'tt1
        '
        Me.tt1.Location = New System.Drawing.Point(767, 345)
        Me.tt1.Name = "tt1"
        Me.tt1.Size = New System.Drawing.Size(24, 20)
        Me.tt1.TabIndex = 94
        Me.tt1.Visible = False
        '
        'tt2
        '
        Me.tt2.Location = New System.Drawing.Point(767, 367)
        Me.tt2.Name = "tt2"
        Me.tt2.Size = New System.Drawing.Size(24, 20)
        Me.tt2.TabIndex = 95
        Me.tt2.Visible = False
        '
        'tt3
        '
        Me.tt3.Location = New System.Drawing.Point(767, 388)
        Me.tt3.Name = "tt3"
        Me.tt3.Size = New System.Drawing.Size(24, 20)
        Me.tt3.TabIndex = 96
        Me.tt3.Visible = False
        '
        'tt4
        '
        Me.tt4.Location = New System.Drawing.Point(767, 410)
        Me.tt4.Name = "tt4"
        Me.tt4.Size = New System.Drawing.Size(24, 20)
        Me.tt4.TabIndex = 97
        Me.tt4.Visible = False
        '
        'tt5
        '
        Me.tt5.Location = New System.Drawing.Point(767, 429)
        Me.tt5.Name = "tt5"
        Me.tt5.Size = New System.Drawing.Size(24, 20)
        Me.tt5.TabIndex = 177
        Me.tt5.Visible = False
        '
        'tt10
        '
        Me.tt10.Location = New System.Drawing.Point(767, 533)
        Me.tt10.Name = "tt10"
        Me.tt10.Size = New System.Drawing.Size(24, 20)
        Me.tt10.TabIndex = 182
        Me.tt10.Visible = False
        '
        'tt9
        '
        Me.tt9.Location = New System.Drawing.Point(767, 514)
        Me.tt9.Name = "tt9"
        Me.tt9.Size = New System.Drawing.Size(24, 20)
        Me.tt9.TabIndex = 181
        Me.tt9.Visible = False
        '
        'tt8
        '
        Me.tt8.Location = New System.Drawing.Point(767, 492)
        Me.tt8.Name = "tt8"
        Me.tt8.Size = New System.Drawing.Size(24, 20)
        Me.tt8.TabIndex = 180
        Me.tt8.Visible = False
        '
        'tt7
        '
        Me.tt7.Location = New System.Drawing.Point(767, 471)
        Me.tt7.Name = "tt7"
        Me.tt7.Size = New System.Drawing.Size(24, 20)
        Me.tt7.TabIndex = 179
        Me.tt7.Visible = False
        '
        'tt6
        '
        Me.tt6.Location = New System.Drawing.Point(767, 449)
        Me.tt6.Name = "tt6"
        Me.tt6.Size = New System.Drawing.Size(24, 20)
        Me.tt6.TabIndex = 178
        Me.tt6.Visible = False
        '
        'tt15
        '
        Me.tt15.Location = New System.Drawing.Point(768, 642)
        Me.tt15.Name = "tt15"
        Me.tt15.Size = New System.Drawing.Size(24, 20)
        Me.tt15.TabIndex = 187
        Me.tt15.Visible = False
        '
        'tt14
        '
        Me.tt14.Location = New System.Drawing.Point(768, 623)
        Me.tt14.Name = "tt14"
        Me.tt14.Size = New System.Drawing.Size(24, 20)
        Me.tt14.TabIndex = 186
        Me.tt14.Visible = False
        '
        'tt13
        '
        Me.tt13.Location = New System.Drawing.Point(768, 601)
        Me.tt13.Name = "tt13"
        Me.tt13.Size = New System.Drawing.Size(24, 20)
        Me.tt13.TabIndex = 185
        Me.tt13.Visible = False
        '
        'tt12
        '
        Me.tt12.Location = New System.Drawing.Point(768, 580)
        Me.tt12.Name = "tt12"
        Me.tt12.Size = New System.Drawing.Size(24, 20)
        Me.tt12.TabIndex = 184
        Me.tt12.Visible = False
        '
        'tt11
        '
        Me.tt11.Location = New System.Drawing.Point(768, 558)
        Me.tt11.Name = "tt11"
        Me.tt11.Size = New System.Drawing.Size(24, 20)
        Me.tt11.TabIndex = 183
        Me.tt11.Visible = False
        '
        'Timer12
        '
        Me.Timer12.Interval = 1000
        '
        'Timer13
        '
        Me.Timer13.Interval = 1000
        '
        'Timer14
        '
        Me.Timer14.Interval = 1000
        '
        'Timer15
        '
        Me.Timer15.Interval = 1000
        '
        'Timer16
        '
        Me.Timer16.Interval = 1000
        '
        'Timer17
        '
        Me.Timer17.Interval = 1000
        '
        'Timer18
        '
        Me.Timer18.Interval = 1000
        '
        'Timer19
        '
        Me.Timer19.Interval = 1000
        '
        'Timer20
        '
        Me.Timer20.Interval = 1000
        '
        'Timer21
        '
        Me.Timer21.Interval = 1000
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(219, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 7)
        Me.Label11.TabIndex = 312
        Me.Label11.Text = "IAD:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la_ID_IAD
        '
        Me.la_ID_IAD.AutoSize = True
        Me.la_ID_IAD.BackColor = System.Drawing.Color.Transparent
        Me.la_ID_IAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_ID_IAD.ForeColor = System.Drawing.Color.White
        Me.la_ID_IAD.Location = New System.Drawing.Point(266, 56)
        Me.la_ID_IAD.Name = "la_ID_IAD"
        Me.la_ID_IAD.Size = New System.Drawing.Size(8, 9)
        Me.la_ID_IAD.TabIndex = 310
        Me.la_ID_IAD.Text = "-"
        Me.la_ID_IAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'iadok
        '
        Me.iadok.AutoSize = True
        Me.iadok.BackColor = System.Drawing.Color.Transparent
        Me.iadok.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iadok.ForeColor = System.Drawing.Color.White
        Me.iadok.Location = New System.Drawing.Point(275, 6)
        Me.iadok.Name = "iadok"
        Me.iadok.Size = New System.Drawing.Size(128, 12)
        Me.iadok.TabIndex = 307
        Me.iadok.Text = "I.A.D.: Sistema Comprobado."
        Me.iadok.Visible = False
        '
        'iad
        '
        Me.iad.AutoSize = True
        Me.iad.BackColor = System.Drawing.Color.Transparent
        Me.iad.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iad.ForeColor = System.Drawing.Color.White
        Me.iad.Location = New System.Drawing.Point(275, 6)
        Me.iad.Name = "iad"
        Me.iad.Size = New System.Drawing.Size(150, 12)
        Me.iad.TabIndex = 306
        Me.iad.Text = "I.A.D.: Comprobando el Sistema ..."
        Me.iad.Visible = False
        '
        'aviso
        '
        Me.aviso.AutoSize = True
        Me.aviso.BackColor = System.Drawing.Color.White
        Me.aviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aviso.Location = New System.Drawing.Point(299, 21)
        Me.aviso.Name = "aviso"
        Me.aviso.Size = New System.Drawing.Size(32, 12)
        Me.aviso.TabIndex = 305
        Me.aviso.Text = "Label3"
        Me.aviso.Visible = False
        '
        'otp15
        '
        Me.otp15.Location = New System.Drawing.Point(957, 987)
        Me.otp15.Name = "otp15"
        Me.otp15.Size = New System.Drawing.Size(24, 20)
        Me.otp15.TabIndex = 328
        Me.otp15.Text = "0"
        Me.otp15.Visible = False
        '
        'otp14
        '
        Me.otp14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp14.Location = New System.Drawing.Point(1125, 650)
        Me.otp14.Name = "otp14"
        Me.otp14.Size = New System.Drawing.Size(24, 20)
        Me.otp14.TabIndex = 327
        Me.otp14.Text = "0"
        Me.otp14.Visible = False
        '
        'otp13
        '
        Me.otp13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp13.Location = New System.Drawing.Point(1125, 632)
        Me.otp13.Name = "otp13"
        Me.otp13.Size = New System.Drawing.Size(24, 20)
        Me.otp13.TabIndex = 326
        Me.otp13.Text = "0"
        Me.otp13.Visible = False
        '
        'otp12
        '
        Me.otp12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp12.Location = New System.Drawing.Point(1125, 608)
        Me.otp12.Name = "otp12"
        Me.otp12.Size = New System.Drawing.Size(24, 20)
        Me.otp12.TabIndex = 325
        Me.otp12.Text = "0"
        Me.otp12.Visible = False
        '
        'otp11
        '
        Me.otp11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp11.Location = New System.Drawing.Point(1125, 586)
        Me.otp11.Name = "otp11"
        Me.otp11.Size = New System.Drawing.Size(24, 20)
        Me.otp11.TabIndex = 324
        Me.otp11.Text = "0"
        Me.otp11.Visible = False
        '
        'otp10
        '
        Me.otp10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp10.Location = New System.Drawing.Point(1125, 565)
        Me.otp10.Name = "otp10"
        Me.otp10.Size = New System.Drawing.Size(24, 20)
        Me.otp10.TabIndex = 323
        Me.otp10.Text = "0"
        Me.otp10.Visible = False
        '
        'otp9
        '
        Me.otp9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp9.Location = New System.Drawing.Point(1125, 543)
        Me.otp9.Name = "otp9"
        Me.otp9.Size = New System.Drawing.Size(24, 20)
        Me.otp9.TabIndex = 322
        Me.otp9.Text = "0"
        Me.otp9.Visible = False
        '
        'otp8
        '
        Me.otp8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp8.Location = New System.Drawing.Point(1125, 521)
        Me.otp8.Name = "otp8"
        Me.otp8.Size = New System.Drawing.Size(24, 20)
        Me.otp8.TabIndex = 321
        Me.otp8.Text = "0"
        Me.otp8.Visible = False
        '
        'otp7
        '
        Me.otp7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp7.Location = New System.Drawing.Point(1125, 499)
        Me.otp7.Name = "otp7"
        Me.otp7.Size = New System.Drawing.Size(24, 20)
        Me.otp7.TabIndex = 320
        Me.otp7.Text = "0"
        Me.otp7.Visible = False
        '
        'otp6
        '
        Me.otp6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp6.Location = New System.Drawing.Point(1125, 478)
        Me.otp6.Name = "otp6"
        Me.otp6.Size = New System.Drawing.Size(24, 20)
        Me.otp6.TabIndex = 319
        Me.otp6.Text = "0"
        Me.otp6.Visible = False
        '
        'otp5
        '
        Me.otp5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp5.Location = New System.Drawing.Point(1125, 456)
        Me.otp5.Name = "otp5"
        Me.otp5.Size = New System.Drawing.Size(24, 20)
        Me.otp5.TabIndex = 318
        Me.otp5.Text = "0"
        Me.otp5.Visible = False
        '
        'otp4
        '
        Me.otp4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp4.Location = New System.Drawing.Point(1125, 432)
        Me.otp4.Name = "otp4"
        Me.otp4.Size = New System.Drawing.Size(24, 20)
        Me.otp4.TabIndex = 317
        Me.otp4.Text = "0"
        Me.otp4.Visible = False
        '
        'otp3
        '
        Me.otp3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp3.Location = New System.Drawing.Point(1125, 410)
        Me.otp3.Name = "otp3"
        Me.otp3.Size = New System.Drawing.Size(24, 20)
        Me.otp3.TabIndex = 316
        Me.otp3.Text = "0"
        Me.otp3.Visible = False
        '
        'otp2
        '
        Me.otp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.otp2.Location = New System.Drawing.Point(1125, 389)
        Me.otp2.Name = "otp2"
        Me.otp2.Size = New System.Drawing.Size(24, 20)
        Me.otp2.TabIndex = 315
        Me.otp2.Text = "0"
        Me.otp2.Visible = False
        '
        'otp1
        '
        Me.otp1.Location = New System.Drawing.Point(878, 332)
        Me.otp1.Name = "otp1"
        Me.otp1.Size = New System.Drawing.Size(24, 20)
        Me.otp1.TabIndex = 314
        Me.otp1.Text = "0"
        Me.otp1.Visible = False
        '
        'es15
        '
        Me.es15.Location = New System.Drawing.Point(-18, 353)
        Me.es15.Name = "es15"
        Me.es15.Size = New System.Drawing.Size(24, 21)
        Me.es15.TabIndex = 343
        Me.es15.Visible = False
        '
        'es14
        '
        Me.es14.Location = New System.Drawing.Point(-18, 334)
        Me.es14.Name = "es14"
        Me.es14.Size = New System.Drawing.Size(24, 21)
        Me.es14.TabIndex = 342
        Me.es14.Visible = False
        '
        'es13
        '
        Me.es13.Location = New System.Drawing.Point(-18, 312)
        Me.es13.Name = "es13"
        Me.es13.Size = New System.Drawing.Size(24, 21)
        Me.es13.TabIndex = 341
        Me.es13.Visible = False
        '
        'es12
        '
        Me.es12.Location = New System.Drawing.Point(-18, 295)
        Me.es12.Name = "es12"
        Me.es12.Size = New System.Drawing.Size(24, 21)
        Me.es12.TabIndex = 340
        Me.es12.Visible = False
        '
        'es11
        '
        Me.es11.Location = New System.Drawing.Point(-18, 273)
        Me.es11.Name = "es11"
        Me.es11.Size = New System.Drawing.Size(24, 21)
        Me.es11.TabIndex = 339
        Me.es11.Visible = False
        '
        'es10
        '
        Me.es10.Location = New System.Drawing.Point(-19, 248)
        Me.es10.Name = "es10"
        Me.es10.Size = New System.Drawing.Size(24, 21)
        Me.es10.TabIndex = 338
        Me.es10.Visible = False
        '
        'es9
        '
        Me.es9.Location = New System.Drawing.Point(-19, 229)
        Me.es9.Name = "es9"
        Me.es9.Size = New System.Drawing.Size(24, 21)
        Me.es9.TabIndex = 337
        Me.es9.Visible = False
        '
        'es8
        '
        Me.es8.Location = New System.Drawing.Point(-19, 207)
        Me.es8.Name = "es8"
        Me.es8.Size = New System.Drawing.Size(24, 21)
        Me.es8.TabIndex = 336
        Me.es8.Visible = False
        '
        'es7
        '
        Me.es7.Location = New System.Drawing.Point(-19, 186)
        Me.es7.Name = "es7"
        Me.es7.Size = New System.Drawing.Size(24, 21)
        Me.es7.TabIndex = 335
        Me.es7.Visible = False
        '
        'es6
        '
        Me.es6.Location = New System.Drawing.Point(-19, 164)
        Me.es6.Name = "es6"
        Me.es6.Size = New System.Drawing.Size(24, 21)
        Me.es6.TabIndex = 334
        Me.es6.Visible = False
        '
        'es5
        '
        Me.es5.Location = New System.Drawing.Point(-19, 144)
        Me.es5.Name = "es5"
        Me.es5.Size = New System.Drawing.Size(24, 21)
        Me.es5.TabIndex = 333
        Me.es5.Visible = False
        '
        'es4
        '
        Me.es4.Location = New System.Drawing.Point(-19, 125)
        Me.es4.Name = "es4"
        Me.es4.Size = New System.Drawing.Size(24, 21)
        Me.es4.TabIndex = 332
        Me.es4.Visible = False
        '
        'es3
        '
        Me.es3.Location = New System.Drawing.Point(-19, 103)
        Me.es3.Name = "es3"
        Me.es3.Size = New System.Drawing.Size(24, 21)
        Me.es3.TabIndex = 331
        Me.es3.Visible = False
        '
        'es2
        '
        Me.es2.Location = New System.Drawing.Point(-19, 82)
        Me.es2.Name = "es2"
        Me.es2.Size = New System.Drawing.Size(24, 21)
        Me.es2.TabIndex = 330
        Me.es2.Visible = False
        '
        'es1
        '
        Me.es1.Location = New System.Drawing.Point(-19, 60)
        Me.es1.Name = "es1"
        Me.es1.Size = New System.Drawing.Size(24, 21)
        Me.es1.TabIndex = 329
        Me.es1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.TabControl1)
        Me.GroupBox3.Controls.Add(Me.Label50)
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(1263, 356)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(447, 309)
        Me.GroupBox3.TabIndex = 354
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Alertas"
        Me.GroupBox3.Visible = False
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(362, 282)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Ocultar"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 42)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(429, 239)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.listview1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(421, 213)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Stock"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'listview1
        '
        Me.listview1.AllowColumnReorder = True
        Me.listview1.BackColor = System.Drawing.SystemColors.Info
        Me.listview1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.listview1.GridLines = True
        Me.listview1.Location = New System.Drawing.Point(6, 6)
        Me.listview1.MultiSelect = False
        Me.listview1.Name = "listview1"
        Me.listview1.Size = New System.Drawing.Size(385, 195)
        Me.listview1.TabIndex = 29
        Me.listview1.UseCompatibleStateImageBehavior = False
        Me.listview1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        Me.ColumnHeader1.Width = 40
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Descripcion"
        Me.ColumnHeader2.Width = 180
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Stock"
        Me.ColumnHeader3.Width = 70
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Stock Minimo"
        Me.ColumnHeader4.Width = 90
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(19, 9)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(56, 15)
        Me.Label50.TabIndex = 400
        Me.Label50.Text = "Inactivo"
        Me.Label50.Visible = False
        '
        'text_def_p_f
        '
        Me.text_def_p_f.Location = New System.Drawing.Point(479, 321)
        Me.text_def_p_f.MaxLength = 40
        Me.text_def_p_f.Name = "text_def_p_f"
        Me.text_def_p_f.Size = New System.Drawing.Size(145, 20)
        Me.text_def_p_f.TabIndex = 359
        Me.text_def_p_f.Text = "Consumicion"
        Me.text_def_p_f.Visible = False
        '
        'simbolo_moneda
        '
        Me.simbolo_moneda.Location = New System.Drawing.Point(654, 321)
        Me.simbolo_moneda.Name = "simbolo_moneda"
        Me.simbolo_moneda.Size = New System.Drawing.Size(32, 20)
        Me.simbolo_moneda.TabIndex = 358
        Me.simbolo_moneda.Visible = False
        '
        'IVA_s
        '
        Me.IVA_s.Location = New System.Drawing.Point(758, 321)
        Me.IVA_s.Name = "IVA_s"
        Me.IVA_s.Size = New System.Drawing.Size(36, 20)
        Me.IVA_s.TabIndex = 357
        Me.IVA_s.Visible = False
        '
        'index_iva_d
        '
        Me.index_iva_d.Location = New System.Drawing.Point(720, 321)
        Me.index_iva_d.Name = "index_iva_d"
        Me.index_iva_d.Size = New System.Drawing.Size(32, 20)
        Me.index_iva_d.TabIndex = 356
        Me.index_iva_d.Visible = False
        '
        'rut_serv2
        '
        Me.rut_serv2.Location = New System.Drawing.Point(504, 210)
        Me.rut_serv2.Name = "rut_serv2"
        Me.rut_serv2.Size = New System.Drawing.Size(120, 20)
        Me.rut_serv2.TabIndex = 353
        Me.rut_serv2.Visible = False
        '
        'rut_serv
        '
        Me.rut_serv.Location = New System.Drawing.Point(504, 184)
        Me.rut_serv.Name = "rut_serv"
        Me.rut_serv.Size = New System.Drawing.Size(120, 20)
        Me.rut_serv.TabIndex = 352
        Me.rut_serv.Visible = False
        '
        'conn
        '
        Me.conn.Location = New System.Drawing.Point(664, 295)
        Me.conn.Name = "conn"
        Me.conn.Size = New System.Drawing.Size(100, 20)
        Me.conn.TabIndex = 351
        Me.conn.Visible = False
        '
        'passwordl
        '
        Me.passwordl.Location = New System.Drawing.Point(641, 237)
        Me.passwordl.Name = "passwordl"
        Me.passwordl.Size = New System.Drawing.Size(120, 20)
        Me.passwordl.TabIndex = 350
        Me.passwordl.Visible = False
        '
        'serverl
        '
        Me.serverl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.serverl.Location = New System.Drawing.Point(1072, 237)
        Me.serverl.Name = "serverl"
        Me.serverl.Size = New System.Drawing.Size(120, 20)
        Me.serverl.TabIndex = 349
        Me.serverl.Visible = False
        '
        'password2
        '
        Me.password2.Location = New System.Drawing.Point(641, 210)
        Me.password2.Name = "password2"
        Me.password2.Size = New System.Drawing.Size(120, 20)
        Me.password2.TabIndex = 348
        Me.password2.Visible = False
        '
        'server2
        '
        Me.server2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.server2.Location = New System.Drawing.Point(1072, 210)
        Me.server2.Name = "server2"
        Me.server2.Size = New System.Drawing.Size(120, 20)
        Me.server2.TabIndex = 347
        Me.server2.Visible = False
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(-14, 142)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 15)
        Me.Label17.TabIndex = 346
        Me.Label17.Text = "Inactivo"
        Me.Label17.Visible = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(1252, 380)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(23, 13)
        Me.Label18.TabIndex = 345
        Me.Label18.Text = "----"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(641, 184)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(120, 20)
        Me.TextBox1.TabIndex = 344
        Me.TextBox1.Visible = False
        '
        'dise_per
        '
        Me.dise_per.Location = New System.Drawing.Point(315, 209)
        Me.dise_per.Name = "dise_per"
        Me.dise_per.Size = New System.Drawing.Size(32, 20)
        Me.dise_per.TabIndex = 361
        Me.dise_per.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(526, 60)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 363
        Me.Button4.Text = "Test"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'initpv
        '
        Me.initpv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.initpv.BackColor = System.Drawing.Color.Gainsboro
        Me.initpv.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.initpv.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.initpv.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.initpv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.initpv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.initpv.Location = New System.Drawing.Point(1070, 533)
        Me.initpv.Name = "initpv"
        Me.initpv.Size = New System.Drawing.Size(172, 47)
        Me.initpv.TabIndex = 364
        Me.initpv.Text = "Iniciar TPV"
        Me.initpv.UseVisualStyleBackColor = False
        Me.initpv.Visible = False
        '
        'stpv
        '
        Me.stpv.Location = New System.Drawing.Point(757, 295)
        Me.stpv.Name = "stpv"
        Me.stpv.Size = New System.Drawing.Size(36, 20)
        Me.stpv.TabIndex = 365
        Me.stpv.Visible = False
        '
        'n_veces
        '
        Me.n_veces.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n_veces.AutoSize = True
        Me.n_veces.BackColor = System.Drawing.Color.Transparent
        Me.n_veces.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_veces.Location = New System.Drawing.Point(1218, 673)
        Me.n_veces.Name = "n_veces"
        Me.n_veces.Size = New System.Drawing.Size(10, 12)
        Me.n_veces.TabIndex = 366
        Me.n_veces.Text = "0"
        Me.n_veces.Visible = False
        '
        'n_veces_mal
        '
        Me.n_veces_mal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n_veces_mal.AutoSize = True
        Me.n_veces_mal.BackColor = System.Drawing.Color.Transparent
        Me.n_veces_mal.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_veces_mal.ForeColor = System.Drawing.Color.White
        Me.n_veces_mal.Location = New System.Drawing.Point(1218, 685)
        Me.n_veces_mal.Name = "n_veces_mal"
        Me.n_veces_mal.Size = New System.Drawing.Size(10, 12)
        Me.n_veces_mal.TabIndex = 367
        Me.n_veces_mal.Text = "0"
        Me.n_veces_mal.Visible = False
        '
        'Timer23
        '
        Me.Timer23.Interval = 1000
        '
        'Timer24
        '
        Me.Timer24.Interval = 1000
        '
        'Timer25
        '
        Me.Timer25.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer26
        '
        Me.Timer26.Interval = 60000
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Location = New System.Drawing.Point(220, 299)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(171, 38)
        Me.Panel4.TabIndex = 371
        Me.Panel4.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(78, 13)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(86, 16)
        Me.Label36.TabIndex = 375
        Me.Label36.Text = "Revisando..."
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(1, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(69, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 374
        Me.PictureBox3.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.PictureBox2)
        Me.Panel6.Location = New System.Drawing.Point(390, 286)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(41, 53)
        Me.Panel6.TabIndex = 372
        Me.Panel6.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.DarkRed
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label35)
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(212, 13)
        Me.Panel7.TabIndex = 372
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(2, -1)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(34, 12)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "  Alerta"
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Timer27
        '
        Me.Timer27.Interval = 120000
        '
        'estadoterminales
        '
        Me.estadoterminales.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.estadoterminales.BackColor = System.Drawing.Color.Transparent
        Me.estadoterminales.Controls.Add(Me.desc11)
        Me.estadoterminales.Controls.Add(Me.desc15)
        Me.estadoterminales.Controls.Add(Me.desc14)
        Me.estadoterminales.Controls.Add(Me.desc13)
        Me.estadoterminales.Controls.Add(Me.desc12)
        Me.estadoterminales.Controls.Add(Me.desc10)
        Me.estadoterminales.Controls.Add(Me.desc9)
        Me.estadoterminales.Controls.Add(Me.desc8)
        Me.estadoterminales.Controls.Add(Me.desc7)
        Me.estadoterminales.Controls.Add(Me.desc6)
        Me.estadoterminales.Controls.Add(Me.desc5)
        Me.estadoterminales.Controls.Add(Me.desc4)
        Me.estadoterminales.Controls.Add(Me.desc3)
        Me.estadoterminales.Controls.Add(Me.desc2)
        Me.estadoterminales.Controls.Add(Me.desc1)
        Me.estadoterminales.Controls.Add(Me.N_e_T15)
        Me.estadoterminales.Controls.Add(Me.N_e_T14)
        Me.estadoterminales.Controls.Add(Me.N_e_T13)
        Me.estadoterminales.Controls.Add(Me.act_T15)
        Me.estadoterminales.Controls.Add(Me.act_T13)
        Me.estadoterminales.Controls.Add(Me.act_T14)
        Me.estadoterminales.Controls.Add(Me.N_e_T12)
        Me.estadoterminales.Controls.Add(Me.N_e_T11)
        Me.estadoterminales.Controls.Add(Me.N_e_T10)
        Me.estadoterminales.Controls.Add(Me.N_e_T9)
        Me.estadoterminales.Controls.Add(Me.N_e_T8)
        Me.estadoterminales.Controls.Add(Me.N_e_T7)
        Me.estadoterminales.Controls.Add(Me.act_T12)
        Me.estadoterminales.Controls.Add(Me.act_T10)
        Me.estadoterminales.Controls.Add(Me.act_T8)
        Me.estadoterminales.Controls.Add(Me.act_T11)
        Me.estadoterminales.Controls.Add(Me.act_T9)
        Me.estadoterminales.Controls.Add(Me.act_T7)
        Me.estadoterminales.Controls.Add(Me.N_e_T6)
        Me.estadoterminales.Controls.Add(Me.N_e_T5)
        Me.estadoterminales.Controls.Add(Me.N_e_T4)
        Me.estadoterminales.Controls.Add(Me.N_e_T3)
        Me.estadoterminales.Controls.Add(Me.N_e_T2)
        Me.estadoterminales.Controls.Add(Me.N_e_T1)
        Me.estadoterminales.Controls.Add(Me.act_T6)
        Me.estadoterminales.Controls.Add(Me.act_T4)
        Me.estadoterminales.Controls.Add(Me.act_T2)
        Me.estadoterminales.Controls.Add(Me.act_T5)
        Me.estadoterminales.Controls.Add(Me.act_T3)
        Me.estadoterminales.Controls.Add(Me.act_T1)
        Me.estadoterminales.Controls.Add(Me.e_p15)
        Me.estadoterminales.Controls.Add(Me.e_p14)
        Me.estadoterminales.Controls.Add(Me.e_p13)
        Me.estadoterminales.Controls.Add(Me.e_p12)
        Me.estadoterminales.Controls.Add(Me.e_p11)
        Me.estadoterminales.Controls.Add(Me.e_p10)
        Me.estadoterminales.Controls.Add(Me.e_p9)
        Me.estadoterminales.Controls.Add(Me.e_p8)
        Me.estadoterminales.Controls.Add(Me.e_p7)
        Me.estadoterminales.Controls.Add(Me.e_p6)
        Me.estadoterminales.Controls.Add(Me.e_p5)
        Me.estadoterminales.Controls.Add(Me.e_p4)
        Me.estadoterminales.Controls.Add(Me.e_p3)
        Me.estadoterminales.Controls.Add(Me.e_p2)
        Me.estadoterminales.Controls.Add(Me.e_p1)
        Me.estadoterminales.ForeColor = System.Drawing.Color.White
        Me.estadoterminales.Location = New System.Drawing.Point(1059, 72)
        Me.estadoterminales.Name = "estadoterminales"
        Me.estadoterminales.Size = New System.Drawing.Size(188, 248)
        Me.estadoterminales.TabIndex = 374
        Me.estadoterminales.TabStop = False
        Me.estadoterminales.Text = "Estado Terminales  ( TCP / IP )"
        '
        'desc11
        '
        Me.desc11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc11.ForeColor = System.Drawing.Color.White
        Me.desc11.Location = New System.Drawing.Point(70, 166)
        Me.desc11.Name = "desc11"
        Me.desc11.Size = New System.Drawing.Size(112, 10)
        Me.desc11.TabIndex = 30
        Me.desc11.Text = "Terminal 1"
        Me.desc11.Visible = False
        '
        'desc15
        '
        Me.desc15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc15.ForeColor = System.Drawing.Color.White
        Me.desc15.Location = New System.Drawing.Point(70, 228)
        Me.desc15.Name = "desc15"
        Me.desc15.Size = New System.Drawing.Size(112, 10)
        Me.desc15.TabIndex = 14
        Me.desc15.Text = "Terminal 1"
        Me.desc15.Visible = False
        '
        'desc14
        '
        Me.desc14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc14.ForeColor = System.Drawing.Color.White
        Me.desc14.Location = New System.Drawing.Point(70, 211)
        Me.desc14.Name = "desc14"
        Me.desc14.Size = New System.Drawing.Size(112, 10)
        Me.desc14.TabIndex = 13
        Me.desc14.Text = "Terminal 1"
        Me.desc14.Visible = False
        '
        'desc13
        '
        Me.desc13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc13.ForeColor = System.Drawing.Color.White
        Me.desc13.Location = New System.Drawing.Point(70, 196)
        Me.desc13.Name = "desc13"
        Me.desc13.Size = New System.Drawing.Size(112, 10)
        Me.desc13.TabIndex = 12
        Me.desc13.Text = "Terminal 1"
        Me.desc13.Visible = False
        '
        'desc12
        '
        Me.desc12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc12.ForeColor = System.Drawing.Color.White
        Me.desc12.Location = New System.Drawing.Point(70, 181)
        Me.desc12.Name = "desc12"
        Me.desc12.Size = New System.Drawing.Size(112, 10)
        Me.desc12.TabIndex = 11
        Me.desc12.Text = "Terminal 1"
        Me.desc12.Visible = False
        '
        'desc10
        '
        Me.desc10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc10.ForeColor = System.Drawing.Color.White
        Me.desc10.Location = New System.Drawing.Point(70, 151)
        Me.desc10.Name = "desc10"
        Me.desc10.Size = New System.Drawing.Size(112, 10)
        Me.desc10.TabIndex = 10
        Me.desc10.Text = "Terminal 1"
        Me.desc10.Visible = False
        '
        'desc9
        '
        Me.desc9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc9.ForeColor = System.Drawing.Color.White
        Me.desc9.Location = New System.Drawing.Point(70, 135)
        Me.desc9.Name = "desc9"
        Me.desc9.Size = New System.Drawing.Size(112, 10)
        Me.desc9.TabIndex = 9
        Me.desc9.Text = "Terminal 1"
        Me.desc9.Visible = False
        '
        'desc8
        '
        Me.desc8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc8.ForeColor = System.Drawing.Color.White
        Me.desc8.Location = New System.Drawing.Point(70, 120)
        Me.desc8.Name = "desc8"
        Me.desc8.Size = New System.Drawing.Size(112, 10)
        Me.desc8.TabIndex = 8
        Me.desc8.Text = "Terminal 1"
        Me.desc8.Visible = False
        '
        'desc7
        '
        Me.desc7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc7.ForeColor = System.Drawing.Color.White
        Me.desc7.Location = New System.Drawing.Point(70, 105)
        Me.desc7.Name = "desc7"
        Me.desc7.Size = New System.Drawing.Size(112, 10)
        Me.desc7.TabIndex = 7
        Me.desc7.Text = "Terminal 1"
        Me.desc7.Visible = False
    End Sub

#End Region

End Class
