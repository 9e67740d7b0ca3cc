Imports MySql.Data.MySqlClient
Imports NBioBSPCOMLib  'BSP com-server library: NBioBSPCOM 1.0 Type Library
Imports NITGEN.SDK.NBioBSP
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports System.DirectoryServices
Imports System.Drawing.Printing
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Management
Imports KNet
Imports System.Web.HttpServerUtility
Imports System.Threading
Imports System.Data.OleDb
Imports Interop.DxVBLib.StimulRSCOMLib
Imports System.IO.Ports

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private Sub InitializeComponentPart6()
        Me.TabPage2.Controls.Add(Me.reg_listbox6)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.Button16)
        Me.TabPage2.Controls.Add(Me.ListBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(573, 484)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Tags / Tarjetas desconocidas"
        '
        'reg_listbox6
        '
        Me.reg_listbox6.AutoSize = True
        Me.reg_listbox6.ForeColor = System.Drawing.Color.White
        Me.reg_listbox6.Location = New System.Drawing.Point(90, 464)
        Me.reg_listbox6.Name = "reg_listbox6"
        Me.reg_listbox6.Size = New System.Drawing.Size(13, 13)
        Me.reg_listbox6.TabIndex = 3
        Me.reg_listbox6.Text = "0"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ForeColor = System.Drawing.Color.White
        Me.Label74.Location = New System.Drawing.Point(33, 464)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(54, 13)
        Me.Label74.TabIndex = 2
        Me.Label74.Text = "Registros:"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button16.Location = New System.Drawing.Point(490, 14)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(75, 23)
        Me.Button16.TabIndex = 1
        Me.Button16.Text = "Limpiar"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'ListBox6
        '
        Me.ListBox6.FormattingEnabled = True
        Me.ListBox6.Location = New System.Drawing.Point(31, 11)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(453, 446)
        Me.ListBox6.TabIndex = 0
        '
        'PANEL
        '
        Me.PANEL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PANEL.Controls.Add(Me.ims_32)
        Me.PANEL.Controls.Add(Me.tu_32)
        Me.PANEL.Controls.Add(Me.TA_32)
        Me.PANEL.Controls.Add(Me.Label76)
        Me.PANEL.Controls.Add(Me.imp_t_15)
        Me.PANEL.Controls.Add(Me.imp_t_14)
        Me.PANEL.Controls.Add(Me.imp_t_13)
        Me.PANEL.Controls.Add(Me.imp_t_12)
        Me.PANEL.Controls.Add(Me.imp_t_11)
        Me.PANEL.Controls.Add(Me.imp_t_10)
        Me.PANEL.Controls.Add(Me.imp_t_9)
        Me.PANEL.Controls.Add(Me.imp_t_8)
        Me.PANEL.Controls.Add(Me.imp_t_7)
        Me.PANEL.Controls.Add(Me.imp_t_6)
        Me.PANEL.Controls.Add(Me.imp_t_5)
        Me.PANEL.Controls.Add(Me.imp_t_4)
        Me.PANEL.Controls.Add(Me.imp_t_3)
        Me.PANEL.Controls.Add(Me.imp_t_2)
        Me.PANEL.Controls.Add(Me.imp_t_1)
        Me.PANEL.Controls.Add(Me.rssi_T15)
        Me.PANEL.Controls.Add(Me.rssi_T14)
        Me.PANEL.Controls.Add(Me.rssi_T13)
        Me.PANEL.Controls.Add(Me.rssi_T12)
        Me.PANEL.Controls.Add(Me.rssi_T11)
        Me.PANEL.Controls.Add(Me.rssi_T10)
        Me.PANEL.Controls.Add(Me.rssi_T9)
        Me.PANEL.Controls.Add(Me.rssi_T8)
        Me.PANEL.Controls.Add(Me.rssi_T7)
        Me.PANEL.Controls.Add(Me.rssi_T6)
        Me.PANEL.Controls.Add(Me.rssi_T5)
        Me.PANEL.Controls.Add(Me.rssi_T4)
        Me.PANEL.Controls.Add(Me.rssi_T3)
        Me.PANEL.Controls.Add(Me.rssi_T2)
        Me.PANEL.Controls.Add(Me.rssi_T1)
        Me.PANEL.Controls.Add(Me.Puerto_T_15)
        Me.PANEL.Controls.Add(Me.Puerto_T_14)
        Me.PANEL.Controls.Add(Me.Puerto_T_13)
        Me.PANEL.Controls.Add(Me.Puerto_T_12)
        Me.PANEL.Controls.Add(Me.Puerto_T_11)
        Me.PANEL.Controls.Add(Me.Puerto_T_10)
        Me.PANEL.Controls.Add(Me.Puerto_T_9)
        Me.PANEL.Controls.Add(Me.Puerto_T_8)
        Me.PANEL.Controls.Add(Me.Puerto_T_7)
        Me.PANEL.Controls.Add(Me.Puerto_T_6)
        Me.PANEL.Controls.Add(Me.Puerto_T_5)
        Me.PANEL.Controls.Add(Me.Puerto_T_4)
        Me.PANEL.Controls.Add(Me.Puerto_T_3)
        Me.PANEL.Controls.Add(Me.Puerto_T_2)
        Me.PANEL.Controls.Add(Me.Puerto_T_1)
        Me.PANEL.Controls.Add(Me.T_T_15)
        Me.PANEL.Controls.Add(Me.T_T_14)
        Me.PANEL.Controls.Add(Me.T_T_13)
        Me.PANEL.Controls.Add(Me.T_T_12)
        Me.PANEL.Controls.Add(Me.T_T_11)
        Me.PANEL.Controls.Add(Me.T_T_10)
        Me.PANEL.Controls.Add(Me.T_T_9)
        Me.PANEL.Controls.Add(Me.T_T_8)
        Me.PANEL.Controls.Add(Me.T_T_7)
        Me.PANEL.Controls.Add(Me.T_T_6)
        Me.PANEL.Controls.Add(Me.T_T_5)
        Me.PANEL.Controls.Add(Me.T_T_4)
        Me.PANEL.Controls.Add(Me.T_T_3)
        Me.PANEL.Controls.Add(Me.T_T_2)
        Me.PANEL.Controls.Add(Me.T_T_1)
        Me.PANEL.Controls.Add(Me.Mac_t_15)
        Me.PANEL.Controls.Add(Me.ta_7)
        Me.PANEL.Controls.Add(Me.Mac_t_14)
        Me.PANEL.Controls.Add(Me.Label51)
        Me.PANEL.Controls.Add(Me.Mac_t_13)
        Me.PANEL.Controls.Add(Me.Mac_t_12)
        Me.PANEL.Controls.Add(Me.Mac_t_11)
        Me.PANEL.Controls.Add(Me.Mac_t_10)
        Me.PANEL.Controls.Add(Me.Mac_t_9)
        Me.PANEL.Controls.Add(Me.Mac_t_8)
        Me.PANEL.Controls.Add(Me.Mac_t_7)
        Me.PANEL.Controls.Add(Me.Mac_t_6)
        Me.PANEL.Controls.Add(Me.Mac_t_5)
        Me.PANEL.Controls.Add(Me.Mac_t_4)
        Me.PANEL.Controls.Add(Me.Mac_t_3)
        Me.PANEL.Controls.Add(Me.Mac_t_2)
        Me.PANEL.Controls.Add(Me.Mac_t_1)
        Me.PANEL.Controls.Add(Me.ims_30)
        Me.PANEL.Controls.Add(Me.tu_30)
        Me.PANEL.Controls.Add(Me.ta_1)
        Me.PANEL.Controls.Add(Me.ta_30)
        Me.PANEL.Controls.Add(Me.ta_2)
        Me.PANEL.Controls.Add(Me.ta_3)
        Me.PANEL.Controls.Add(Me.Rec_)
        Me.PANEL.Controls.Add(Me.ta_4)
        Me.PANEL.Controls.Add(Me.Button9)
        Me.PANEL.Controls.Add(Me.ta_5)
        Me.PANEL.Controls.Add(Me.ims_17)
        Me.PANEL.Controls.Add(Me.ta_6)
        Me.PANEL.Controls.Add(Me.ims_16)
        Me.PANEL.Controls.Add(Me.ta_8)
        Me.PANEL.Controls.Add(Me.tu_17)
        Me.PANEL.Controls.Add(Me.ta_9)
        Me.PANEL.Controls.Add(Me.tu_16)
        Me.PANEL.Controls.Add(Me.ta_10)
        Me.PANEL.Controls.Add(Me.ta_17)
        Me.PANEL.Controls.Add(Me.ta_11)
        Me.PANEL.Controls.Add(Me.ta_16)
        Me.PANEL.Controls.Add(Me.ta_12)
        Me.PANEL.Controls.Add(Me.ta_13)
        Me.PANEL.Controls.Add(Me.ta_14)
        Me.PANEL.Controls.Add(Me.ims_28)
        Me.PANEL.Controls.Add(Me.ta_15)
        Me.PANEL.Controls.Add(Me.ims_29)
        Me.PANEL.Controls.Add(Me.ims_27)
        Me.PANEL.Controls.Add(Me.Label67)
        Me.PANEL.Controls.Add(Me.ims_26)
        Me.PANEL.Controls.Add(Me.Label68)
        Me.PANEL.Controls.Add(Me.ims_25)
        Me.PANEL.Controls.Add(Me.tu_1)
        Me.PANEL.Controls.Add(Me.ims_24)
        Me.PANEL.Controls.Add(Me.tu_2)
        Me.PANEL.Controls.Add(Me.ims_23)
        Me.PANEL.Controls.Add(Me.tu_3)
        Me.PANEL.Controls.Add(Me.ims_22)
        Me.PANEL.Controls.Add(Me.tu_4)
        Me.PANEL.Controls.Add(Me.ims_21)
        Me.PANEL.Controls.Add(Me.tu_5)
        Me.PANEL.Controls.Add(Me.ims_20)
        Me.PANEL.Controls.Add(Me.tu_6)
        Me.PANEL.Controls.Add(Me.ims_19)
        Me.PANEL.Controls.Add(Me.tu_7)
        Me.PANEL.Controls.Add(Me.ims_18)
        Me.PANEL.Controls.Add(Me.tu_8)
        Me.PANEL.Controls.Add(Me.Label85)
        Me.PANEL.Controls.Add(Me.tu_9)
        Me.PANEL.Controls.Add(Me.tu_29)
        Me.PANEL.Controls.Add(Me.tu_10)
        Me.PANEL.Controls.Add(Me.tu_28)
        Me.PANEL.Controls.Add(Me.tu_11)
        Me.PANEL.Controls.Add(Me.tu_27)
        Me.PANEL.Controls.Add(Me.tu_12)
        Me.PANEL.Controls.Add(Me.tu_26)
        Me.PANEL.Controls.Add(Me.tu_13)
        Me.PANEL.Controls.Add(Me.tu_25)
        Me.PANEL.Controls.Add(Me.tu_14)
        Me.PANEL.Controls.Add(Me.tu_24)
        Me.PANEL.Controls.Add(Me.tu_15)
        Me.PANEL.Controls.Add(Me.tu_23)
        Me.PANEL.Controls.Add(Me.CheckBox1)
        Me.PANEL.Controls.Add(Me.tu_22)
        Me.PANEL.Controls.Add(Me.Label69)
        Me.PANEL.Controls.Add(Me.tu_21)
        Me.PANEL.Controls.Add(Me.ims_1)
        Me.PANEL.Controls.Add(Me.tu_20)
        Me.PANEL.Controls.Add(Me.ims_2)
        Me.PANEL.Controls.Add(Me.tu_19)
        Me.PANEL.Controls.Add(Me.ims_3)
        Me.PANEL.Controls.Add(Me.tu_18)
        Me.PANEL.Controls.Add(Me.ims_4)
        Me.PANEL.Controls.Add(Me.Label86)
        Me.PANEL.Controls.Add(Me.ims_5)
        Me.PANEL.Controls.Add(Me.Label87)
        Me.PANEL.Controls.Add(Me.ims_6)
        Me.PANEL.Controls.Add(Me.ims_7)
        Me.PANEL.Controls.Add(Me.ta_29)
        Me.PANEL.Controls.Add(Me.ims_8)
        Me.PANEL.Controls.Add(Me.ta_28)
        Me.PANEL.Controls.Add(Me.ims_9)
        Me.PANEL.Controls.Add(Me.ta_27)
        Me.PANEL.Controls.Add(Me.ims_10)
        Me.PANEL.Controls.Add(Me.ta_26)
        Me.PANEL.Controls.Add(Me.ims_12)
        Me.PANEL.Controls.Add(Me.ta_25)
        Me.PANEL.Controls.Add(Me.ims_13)
        Me.PANEL.Controls.Add(Me.ta_24)
        Me.PANEL.Controls.Add(Me.ims_14)
        Me.PANEL.Controls.Add(Me.ta_23)
        Me.PANEL.Controls.Add(Me.ims_15)
        Me.PANEL.Controls.Add(Me.ta_22)
        Me.PANEL.Controls.Add(Me.ims_11)
        Me.PANEL.Controls.Add(Me.ta_21)
        Me.PANEL.Controls.Add(Me.ta_20)
        Me.PANEL.Controls.Add(Me.ta_19)
        Me.PANEL.Controls.Add(Me.ta_18)
        Me.PANEL.Controls.Add(Me.Label66)
        Me.PANEL.Controls.Add(Me.Label65)
        Me.PANEL.Controls.Add(Me.Label64)
        Me.PANEL.Controls.Add(Me.Label63)
        Me.PANEL.Controls.Add(Me.Label62)
        Me.PANEL.Controls.Add(Me.Label61)
        Me.PANEL.Controls.Add(Me.Label60)
        Me.PANEL.Controls.Add(Me.Label59)
        Me.PANEL.Controls.Add(Me.Label58)
        Me.PANEL.Controls.Add(Me.Label57)
        Me.PANEL.Controls.Add(Me.Label56)
        Me.PANEL.Controls.Add(Me.Label55)
        Me.PANEL.Controls.Add(Me.Label54)
        Me.PANEL.Controls.Add(Me.Label52)
        Me.PANEL.Controls.Add(Me.Label53)
        Me.PANEL.Controls.Add(Me.Label72)
        Me.PANEL.Controls.Add(Me.Label105)
        Me.PANEL.Controls.Add(Me.Label106)
        Me.PANEL.Controls.Add(Me.Label88)
        Me.PANEL.Controls.Add(Me.Label102)
        Me.PANEL.Controls.Add(Me.Label101)
        Me.PANEL.Controls.Add(Me.Label100)
        Me.PANEL.Controls.Add(Me.Label99)
        Me.PANEL.Controls.Add(Me.Label92)
        Me.PANEL.Controls.Add(Me.Label98)
        Me.PANEL.Controls.Add(Me.Label93)
        Me.PANEL.Controls.Add(Me.Label97)
        Me.PANEL.Controls.Add(Me.Label94)
        Me.PANEL.Controls.Add(Me.Label96)
        Me.PANEL.Controls.Add(Me.Label95)
        Me.PANEL.Location = New System.Drawing.Point(4, 22)
        Me.PANEL.Name = "PANEL"
        Me.PANEL.Padding = New System.Windows.Forms.Padding(3)
        Me.PANEL.Size = New System.Drawing.Size(573, 484)
        Me.PANEL.TabIndex = 0
        Me.PANEL.Text = "Temporizadores"
        '
        'ims_32
        '
        Me.ims_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_32.ForeColor = System.Drawing.Color.White
        Me.ims_32.Location = New System.Drawing.Point(182, 431)
        Me.ims_32.Name = "ims_32"
        Me.ims_32.Size = New System.Drawing.Size(87, 20)
        Me.ims_32.TabIndex = 511
        Me.ims_32.Text = "0"
        '
        'tu_32
        '
        Me.tu_32.BackColor = System.Drawing.Color.White
        Me.tu_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_32.Location = New System.Drawing.Point(135, 432)
        Me.tu_32.Name = "tu_32"
        Me.tu_32.Size = New System.Drawing.Size(26, 19)
        Me.tu_32.TabIndex = 510
        '
        'TA_32
        '
        Me.TA_32.BackColor = System.Drawing.Color.White
        Me.TA_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TA_32.Location = New System.Drawing.Point(84, 432)
        Me.TA_32.Name = "TA_32"
        Me.TA_32.Size = New System.Drawing.Size(26, 19)
        Me.TA_32.TabIndex = 509
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.White
        Me.Label76.Location = New System.Drawing.Point(16, 431)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(100, 20)
        Me.Label76.TabIndex = 508
        Me.Label76.Text = "Timer 32"
        '
        'imp_t_15
        '
        Me.imp_t_15.Location = New System.Drawing.Point(558, 394)
        Me.imp_t_15.Name = "imp_t_15"
        Me.imp_t_15.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_15.TabIndex = 507
        Me.imp_t_15.Visible = False
        '
        'imp_t_14
        '
        Me.imp_t_14.Location = New System.Drawing.Point(558, 375)
        Me.imp_t_14.Name = "imp_t_14"
        Me.imp_t_14.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_14.TabIndex = 506
        Me.imp_t_14.Visible = False
        '
        'imp_t_13
        '
        Me.imp_t_13.Location = New System.Drawing.Point(558, 353)
        Me.imp_t_13.Name = "imp_t_13"
        Me.imp_t_13.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_13.TabIndex = 505
        Me.imp_t_13.Visible = False
        '
        'imp_t_12
        '
        Me.imp_t_12.Location = New System.Drawing.Point(558, 336)
        Me.imp_t_12.Name = "imp_t_12"
        Me.imp_t_12.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_12.TabIndex = 504
        Me.imp_t_12.Visible = False
        '
        'imp_t_11
        '
        Me.imp_t_11.Location = New System.Drawing.Point(558, 314)
        Me.imp_t_11.Name = "imp_t_11"
        Me.imp_t_11.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_11.TabIndex = 503
        Me.imp_t_11.Visible = False
        '
        'imp_t_10
        '
        Me.imp_t_10.Location = New System.Drawing.Point(557, 289)
        Me.imp_t_10.Name = "imp_t_10"
        Me.imp_t_10.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_10.TabIndex = 502
        Me.imp_t_10.Visible = False
        '
        'imp_t_9
        '
        Me.imp_t_9.Location = New System.Drawing.Point(557, 270)
        Me.imp_t_9.Name = "imp_t_9"
        Me.imp_t_9.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_9.TabIndex = 501
        Me.imp_t_9.Visible = False
        '
        'imp_t_8
        '
        Me.imp_t_8.Location = New System.Drawing.Point(557, 248)
        Me.imp_t_8.Name = "imp_t_8"
        Me.imp_t_8.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_8.TabIndex = 500
        Me.imp_t_8.Visible = False
        '
        'imp_t_7
        '
        Me.imp_t_7.Location = New System.Drawing.Point(557, 227)
        Me.imp_t_7.Name = "imp_t_7"
        Me.imp_t_7.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_7.TabIndex = 499
        Me.imp_t_7.Visible = False
        '
        'imp_t_6
        '
        Me.imp_t_6.Location = New System.Drawing.Point(557, 205)
        Me.imp_t_6.Name = "imp_t_6"
        Me.imp_t_6.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_6.TabIndex = 498
        Me.imp_t_6.Visible = False
        '
        'imp_t_5
        '
        Me.imp_t_5.Location = New System.Drawing.Point(557, 185)
        Me.imp_t_5.Name = "imp_t_5"
        Me.imp_t_5.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_5.TabIndex = 497
        Me.imp_t_5.Visible = False
        '
        'imp_t_4
        '
        Me.imp_t_4.Location = New System.Drawing.Point(557, 166)
        Me.imp_t_4.Name = "imp_t_4"
        Me.imp_t_4.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_4.TabIndex = 496
        Me.imp_t_4.Visible = False
        '
        'imp_t_3
        '
        Me.imp_t_3.Location = New System.Drawing.Point(557, 144)
        Me.imp_t_3.Name = "imp_t_3"
        Me.imp_t_3.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_3.TabIndex = 495
        Me.imp_t_3.Visible = False
        '
        'imp_t_2
        '
        Me.imp_t_2.Location = New System.Drawing.Point(557, 123)
        Me.imp_t_2.Name = "imp_t_2"
        Me.imp_t_2.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_2.TabIndex = 494
        Me.imp_t_2.Visible = False
        '
        'imp_t_1
        '
        Me.imp_t_1.Location = New System.Drawing.Point(557, 101)
        Me.imp_t_1.Name = "imp_t_1"
        Me.imp_t_1.Size = New System.Drawing.Size(24, 20)
        Me.imp_t_1.TabIndex = 493
        Me.imp_t_1.Visible = False
        '
        'rssi_T15
        '
        Me.rssi_T15.Location = New System.Drawing.Point(461, 384)
        Me.rssi_T15.Name = "rssi_T15"
        Me.rssi_T15.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T15.TabIndex = 492
        Me.rssi_T15.Visible = False
        '
        'rssi_T14
        '
        Me.rssi_T14.Location = New System.Drawing.Point(461, 365)
        Me.rssi_T14.Name = "rssi_T14"
        Me.rssi_T14.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T14.TabIndex = 491
        Me.rssi_T14.Visible = False
        '
        'rssi_T13
        '
        Me.rssi_T13.Location = New System.Drawing.Point(461, 343)
        Me.rssi_T13.Name = "rssi_T13"
        Me.rssi_T13.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T13.TabIndex = 490
        Me.rssi_T13.Visible = False
        '
        'rssi_T12
        '
        Me.rssi_T12.Location = New System.Drawing.Point(461, 326)
        Me.rssi_T12.Name = "rssi_T12"
        Me.rssi_T12.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T12.TabIndex = 489
        Me.rssi_T12.Visible = False
        '
        'rssi_T11
        '
        Me.rssi_T11.Location = New System.Drawing.Point(461, 304)
        Me.rssi_T11.Name = "rssi_T11"
        Me.rssi_T11.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T11.TabIndex = 488
        Me.rssi_T11.Visible = False
        '
        'rssi_T10
        '
        Me.rssi_T10.Location = New System.Drawing.Point(460, 279)
        Me.rssi_T10.Name = "rssi_T10"
        Me.rssi_T10.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T10.TabIndex = 487
        Me.rssi_T10.Visible = False
        '
        'rssi_T9
        '
        Me.rssi_T9.Location = New System.Drawing.Point(460, 260)
        Me.rssi_T9.Name = "rssi_T9"
        Me.rssi_T9.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T9.TabIndex = 486
        Me.rssi_T9.Visible = False
        '
        'rssi_T8
        '
        Me.rssi_T8.Location = New System.Drawing.Point(460, 238)
        Me.rssi_T8.Name = "rssi_T8"
        Me.rssi_T8.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T8.TabIndex = 485
        Me.rssi_T8.Visible = False
        '
        'rssi_T7
        '
        Me.rssi_T7.Location = New System.Drawing.Point(460, 217)
        Me.rssi_T7.Name = "rssi_T7"
        Me.rssi_T7.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T7.TabIndex = 484
        Me.rssi_T7.Visible = False
        '
        'rssi_T6
        '
        Me.rssi_T6.Location = New System.Drawing.Point(460, 195)
        Me.rssi_T6.Name = "rssi_T6"
        Me.rssi_T6.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T6.TabIndex = 483
        Me.rssi_T6.Visible = False
        '
        'rssi_T5
        '
        Me.rssi_T5.Location = New System.Drawing.Point(460, 175)
        Me.rssi_T5.Name = "rssi_T5"
        Me.rssi_T5.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T5.TabIndex = 482
        Me.rssi_T5.Visible = False
        '
        'rssi_T4
        '
        Me.rssi_T4.Location = New System.Drawing.Point(460, 156)
        Me.rssi_T4.Name = "rssi_T4"
        Me.rssi_T4.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T4.TabIndex = 481
        Me.rssi_T4.Visible = False
        '
        'rssi_T3
        '
        Me.rssi_T3.Location = New System.Drawing.Point(460, 134)
        Me.rssi_T3.Name = "rssi_T3"
        Me.rssi_T3.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T3.TabIndex = 480
        Me.rssi_T3.Visible = False
        '
        'rssi_T2
        '
        Me.rssi_T2.Location = New System.Drawing.Point(460, 113)
        Me.rssi_T2.Name = "rssi_T2"
        Me.rssi_T2.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T2.TabIndex = 479
        Me.rssi_T2.Visible = False
        '
        'rssi_T1
        '
        Me.rssi_T1.Location = New System.Drawing.Point(460, 91)
        Me.rssi_T1.Name = "rssi_T1"
        Me.rssi_T1.Size = New System.Drawing.Size(24, 20)
        Me.rssi_T1.TabIndex = 478
        Me.rssi_T1.Visible = False
        '
        'Puerto_T_15
        '
        Me.Puerto_T_15.Location = New System.Drawing.Point(529, 393)
        Me.Puerto_T_15.Name = "Puerto_T_15"
        Me.Puerto_T_15.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_15.TabIndex = 477
        Me.Puerto_T_15.Visible = False
        '
        'Puerto_T_14
        '
        Me.Puerto_T_14.Location = New System.Drawing.Point(529, 374)
        Me.Puerto_T_14.Name = "Puerto_T_14"
        Me.Puerto_T_14.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_14.TabIndex = 476
        Me.Puerto_T_14.Visible = False
        '
        'Puerto_T_13
        '
        Me.Puerto_T_13.Location = New System.Drawing.Point(529, 352)
        Me.Puerto_T_13.Name = "Puerto_T_13"
        Me.Puerto_T_13.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_13.TabIndex = 475
        Me.Puerto_T_13.Visible = False
        '
        'Puerto_T_12
        '
        Me.Puerto_T_12.Location = New System.Drawing.Point(529, 335)
        Me.Puerto_T_12.Name = "Puerto_T_12"
        Me.Puerto_T_12.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_12.TabIndex = 474
        Me.Puerto_T_12.Visible = False
        '
        'Puerto_T_11
        '
        Me.Puerto_T_11.Location = New System.Drawing.Point(529, 313)
        Me.Puerto_T_11.Name = "Puerto_T_11"
        Me.Puerto_T_11.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_11.TabIndex = 473
        Me.Puerto_T_11.Visible = False
        '
        'Puerto_T_10
        '
        Me.Puerto_T_10.Location = New System.Drawing.Point(528, 288)
        Me.Puerto_T_10.Name = "Puerto_T_10"
        Me.Puerto_T_10.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_10.TabIndex = 472
        Me.Puerto_T_10.Visible = False
        '
        'Puerto_T_9
        '
        Me.Puerto_T_9.Location = New System.Drawing.Point(528, 269)
        Me.Puerto_T_9.Name = "Puerto_T_9"
        Me.Puerto_T_9.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_9.TabIndex = 471
        Me.Puerto_T_9.Visible = False
        '
        'Puerto_T_8
        '
        Me.Puerto_T_8.Location = New System.Drawing.Point(528, 247)
        Me.Puerto_T_8.Name = "Puerto_T_8"
        Me.Puerto_T_8.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_8.TabIndex = 470
        Me.Puerto_T_8.Visible = False
        '
        'Puerto_T_7
        '
        Me.Puerto_T_7.Location = New System.Drawing.Point(528, 226)
        Me.Puerto_T_7.Name = "Puerto_T_7"
        Me.Puerto_T_7.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_7.TabIndex = 469
        Me.Puerto_T_7.Visible = False
        '
        'Puerto_T_6
        '
        Me.Puerto_T_6.Location = New System.Drawing.Point(528, 204)
        Me.Puerto_T_6.Name = "Puerto_T_6"
        Me.Puerto_T_6.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_6.TabIndex = 468
        Me.Puerto_T_6.Visible = False
        '
        'Puerto_T_5
        '
        Me.Puerto_T_5.Location = New System.Drawing.Point(528, 184)
        Me.Puerto_T_5.Name = "Puerto_T_5"
        Me.Puerto_T_5.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_5.TabIndex = 467
        Me.Puerto_T_5.Visible = False
        '
        'Puerto_T_4
        '
        Me.Puerto_T_4.Location = New System.Drawing.Point(528, 165)
        Me.Puerto_T_4.Name = "Puerto_T_4"
        Me.Puerto_T_4.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_4.TabIndex = 466
        Me.Puerto_T_4.Visible = False
        '
        'Puerto_T_3
        '
        Me.Puerto_T_3.Location = New System.Drawing.Point(528, 143)
        Me.Puerto_T_3.Name = "Puerto_T_3"
        Me.Puerto_T_3.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_3.TabIndex = 465
        Me.Puerto_T_3.Visible = False
        '
        'Puerto_T_2
        '
        Me.Puerto_T_2.Location = New System.Drawing.Point(528, 122)
        Me.Puerto_T_2.Name = "Puerto_T_2"
        Me.Puerto_T_2.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_2.TabIndex = 464
        Me.Puerto_T_2.Visible = False
        '
        'Puerto_T_1
        '
        Me.Puerto_T_1.Location = New System.Drawing.Point(528, 100)
        Me.Puerto_T_1.Name = "Puerto_T_1"
        Me.Puerto_T_1.Size = New System.Drawing.Size(24, 20)
        Me.Puerto_T_1.TabIndex = 463
        Me.Puerto_T_1.Visible = False
        '
        'T_T_15
        '
        Me.T_T_15.Location = New System.Drawing.Point(498, 393)
        Me.T_T_15.Name = "T_T_15"
        Me.T_T_15.Size = New System.Drawing.Size(24, 20)
        Me.T_T_15.TabIndex = 462
        Me.T_T_15.Visible = False
        '
        'T_T_14
        '
        Me.T_T_14.Location = New System.Drawing.Point(498, 374)
        Me.T_T_14.Name = "T_T_14"
        Me.T_T_14.Size = New System.Drawing.Size(24, 20)
        Me.T_T_14.TabIndex = 461
        Me.T_T_14.Visible = False
        '
        'T_T_13
        '
        Me.T_T_13.Location = New System.Drawing.Point(498, 352)
        Me.T_T_13.Name = "T_T_13"
        Me.T_T_13.Size = New System.Drawing.Size(24, 20)
        Me.T_T_13.TabIndex = 460
        Me.T_T_13.Visible = False
        '
        'T_T_12
        '
        Me.T_T_12.Location = New System.Drawing.Point(498, 335)
        Me.T_T_12.Name = "T_T_12"
        Me.T_T_12.Size = New System.Drawing.Size(24, 20)
        Me.T_T_12.TabIndex = 459
        Me.T_T_12.Visible = False
        '
        'T_T_11
        '
        Me.T_T_11.Location = New System.Drawing.Point(498, 313)
        Me.T_T_11.Name = "T_T_11"
        Me.T_T_11.Size = New System.Drawing.Size(24, 20)
        Me.T_T_11.TabIndex = 458
        Me.T_T_11.Visible = False
        '
        'T_T_10
        '
        Me.T_T_10.Location = New System.Drawing.Point(497, 288)
        Me.T_T_10.Name = "T_T_10"
        Me.T_T_10.Size = New System.Drawing.Size(24, 20)
        Me.T_T_10.TabIndex = 457
        Me.T_T_10.Visible = False
        '
        'T_T_9
        '
        Me.T_T_9.Location = New System.Drawing.Point(497, 269)
        Me.T_T_9.Name = "T_T_9"
        Me.T_T_9.Size = New System.Drawing.Size(24, 20)
        Me.T_T_9.TabIndex = 456
        Me.T_T_9.Visible = False
        '
        'T_T_8
        '
        Me.T_T_8.Location = New System.Drawing.Point(497, 247)
        Me.T_T_8.Name = "T_T_8"
        Me.T_T_8.Size = New System.Drawing.Size(24, 20)
        Me.T_T_8.TabIndex = 455
        Me.T_T_8.Visible = False
        '
        'T_T_7
        '
        Me.T_T_7.Location = New System.Drawing.Point(497, 226)
        Me.T_T_7.Name = "T_T_7"
        Me.T_T_7.Size = New System.Drawing.Size(24, 20)
        Me.T_T_7.TabIndex = 454
        Me.T_T_7.Visible = False
        '
        'T_T_6
        '
        Me.T_T_6.Location = New System.Drawing.Point(497, 204)
        Me.T_T_6.Name = "T_T_6"
        Me.T_T_6.Size = New System.Drawing.Size(24, 20)
        Me.T_T_6.TabIndex = 453
        Me.T_T_6.Visible = False
        '
        'T_T_5
        '
        Me.T_T_5.Location = New System.Drawing.Point(497, 184)
        Me.T_T_5.Name = "T_T_5"
        Me.T_T_5.Size = New System.Drawing.Size(24, 20)
        Me.T_T_5.TabIndex = 452
        Me.T_T_5.Visible = False
        '
        'T_T_4
        '
        Me.T_T_4.Location = New System.Drawing.Point(497, 165)
        Me.T_T_4.Name = "T_T_4"
        Me.T_T_4.Size = New System.Drawing.Size(24, 20)
        Me.T_T_4.TabIndex = 451
        Me.T_T_4.Visible = False
        '
        'T_T_3
        '
        Me.T_T_3.Location = New System.Drawing.Point(497, 143)
        Me.T_T_3.Name = "T_T_3"
        Me.T_T_3.Size = New System.Drawing.Size(24, 20)
        Me.T_T_3.TabIndex = 450
        Me.T_T_3.Visible = False
        '
        'T_T_2
        '
        Me.T_T_2.Location = New System.Drawing.Point(497, 122)
        Me.T_T_2.Name = "T_T_2"
        Me.T_T_2.Size = New System.Drawing.Size(24, 20)
        Me.T_T_2.TabIndex = 449
        Me.T_T_2.Visible = False
        '
        'T_T_1
        '
        Me.T_T_1.Location = New System.Drawing.Point(497, 100)
        Me.T_T_1.Name = "T_T_1"
        Me.T_T_1.Size = New System.Drawing.Size(24, 20)
        Me.T_T_1.TabIndex = 448
        Me.T_T_1.Visible = False
        '
        'Mac_t_15
        '
        Me.Mac_t_15.Location = New System.Drawing.Point(213, 389)
        Me.Mac_t_15.Name = "Mac_t_15"
        Me.Mac_t_15.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_15.TabIndex = 447
        Me.Mac_t_15.Visible = False
        '
        'ta_7
        '
        Me.ta_7.BackColor = System.Drawing.Color.White
        Me.ta_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_7.Location = New System.Drawing.Point(84, 214)
        Me.ta_7.Name = "ta_7"
        Me.ta_7.Size = New System.Drawing.Size(26, 19)
        Me.ta_7.TabIndex = 51
        '
        'Mac_t_14
        '
        Me.Mac_t_14.Location = New System.Drawing.Point(213, 369)
        Me.Mac_t_14.Name = "Mac_t_14"
        Me.Mac_t_14.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_14.TabIndex = 446
        Me.Mac_t_14.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Location = New System.Drawing.Point(13, 26)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(118, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Estado Temporizadores"
        '
        'Mac_t_13
        '
        Me.Mac_t_13.Location = New System.Drawing.Point(213, 350)
        Me.Mac_t_13.Name = "Mac_t_13"
        Me.Mac_t_13.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_13.TabIndex = 445
        Me.Mac_t_13.Visible = False
        '
        'Mac_t_12
        '
        Me.Mac_t_12.Location = New System.Drawing.Point(213, 311)
        Me.Mac_t_12.Name = "Mac_t_12"
        Me.Mac_t_12.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_12.TabIndex = 444
        Me.Mac_t_12.Visible = False
        '
        'Mac_t_11
        '
        Me.Mac_t_11.Location = New System.Drawing.Point(213, 289)
        Me.Mac_t_11.Name = "Mac_t_11"
        Me.Mac_t_11.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_11.TabIndex = 443
        Me.Mac_t_11.Visible = False
        '
        'Mac_t_10
        '
        Me.Mac_t_10.Location = New System.Drawing.Point(212, 264)
        Me.Mac_t_10.Name = "Mac_t_10"
        Me.Mac_t_10.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_10.TabIndex = 442
        Me.Mac_t_10.Visible = False
        '
        'Mac_t_9
        '
        Me.Mac_t_9.Location = New System.Drawing.Point(212, 245)
        Me.Mac_t_9.Name = "Mac_t_9"
        Me.Mac_t_9.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_9.TabIndex = 441
        Me.Mac_t_9.Visible = False
        '
        'Mac_t_8
        '
        Me.Mac_t_8.Location = New System.Drawing.Point(212, 223)
        Me.Mac_t_8.Name = "Mac_t_8"
        Me.Mac_t_8.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_8.TabIndex = 440
        Me.Mac_t_8.Visible = False
        '
        'Mac_t_7
        '
        Me.Mac_t_7.Location = New System.Drawing.Point(212, 202)
        Me.Mac_t_7.Name = "Mac_t_7"
        Me.Mac_t_7.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_7.TabIndex = 439
        Me.Mac_t_7.Visible = False
        '
        'Mac_t_6
        '
        Me.Mac_t_6.Location = New System.Drawing.Point(212, 180)
        Me.Mac_t_6.Name = "Mac_t_6"
        Me.Mac_t_6.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_6.TabIndex = 438
        Me.Mac_t_6.Visible = False
        '
        'Mac_t_5
        '
        Me.Mac_t_5.Location = New System.Drawing.Point(212, 160)
        Me.Mac_t_5.Name = "Mac_t_5"
        Me.Mac_t_5.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_5.TabIndex = 437
        Me.Mac_t_5.Visible = False
        '
        'Mac_t_4
        '
        Me.Mac_t_4.Location = New System.Drawing.Point(212, 141)
        Me.Mac_t_4.Name = "Mac_t_4"
        Me.Mac_t_4.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_4.TabIndex = 436
        Me.Mac_t_4.Visible = False
        '
        'Mac_t_3
        '
        Me.Mac_t_3.Location = New System.Drawing.Point(212, 119)
        Me.Mac_t_3.Name = "Mac_t_3"
        Me.Mac_t_3.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_3.TabIndex = 435
        Me.Mac_t_3.Visible = False
        '
        'Mac_t_2
        '
        Me.Mac_t_2.Location = New System.Drawing.Point(212, 98)
        Me.Mac_t_2.Name = "Mac_t_2"
        Me.Mac_t_2.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_2.TabIndex = 434
        Me.Mac_t_2.Visible = False
        '
        'Mac_t_1
        '
        Me.Mac_t_1.Location = New System.Drawing.Point(212, 76)
        Me.Mac_t_1.Name = "Mac_t_1"
        Me.Mac_t_1.Size = New System.Drawing.Size(24, 20)
        Me.Mac_t_1.TabIndex = 433
        Me.Mac_t_1.Visible = False
        '
        'ims_30
        '
        Me.ims_30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_30.ForeColor = System.Drawing.Color.White
        Me.ims_30.Location = New System.Drawing.Point(445, 406)
        Me.ims_30.Name = "ims_30"
        Me.ims_30.Size = New System.Drawing.Size(87, 20)
        Me.ims_30.TabIndex = 178
        Me.ims_30.Text = "0"
        '
        'tu_30
        '
        Me.tu_30.BackColor = System.Drawing.Color.White
        Me.tu_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_30.Location = New System.Drawing.Point(398, 407)
        Me.tu_30.Name = "tu_30"
        Me.tu_30.Size = New System.Drawing.Size(26, 19)
        Me.tu_30.TabIndex = 177
        '
        'ta_1
        '
        Me.ta_1.BackColor = System.Drawing.Color.White
        Me.ta_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_1.Location = New System.Drawing.Point(84, 71)
        Me.ta_1.Name = "ta_1"
        Me.ta_1.Size = New System.Drawing.Size(26, 19)
        Me.ta_1.TabIndex = 45
        '
        'ta_30
        '
        Me.ta_30.BackColor = System.Drawing.Color.White
        Me.ta_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_30.Location = New System.Drawing.Point(347, 407)
        Me.ta_30.Name = "ta_30"
        Me.ta_30.Size = New System.Drawing.Size(26, 19)
        Me.ta_30.TabIndex = 176
        '
        'ta_2
        '
        Me.ta_2.BackColor = System.Drawing.Color.White
        Me.ta_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_2.Location = New System.Drawing.Point(84, 95)
        Me.ta_2.Name = "ta_2"
        Me.ta_2.Size = New System.Drawing.Size(26, 19)
        Me.ta_2.TabIndex = 46
        '
        'ta_3
        '
        Me.ta_3.BackColor = System.Drawing.Color.White
        Me.ta_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_3.Location = New System.Drawing.Point(84, 119)
        Me.ta_3.Name = "ta_3"
        Me.ta_3.Size = New System.Drawing.Size(26, 19)
        Me.ta_3.TabIndex = 47
        '
        'Rec_
        '
        Me.Rec_.BackColor = System.Drawing.Color.White
        Me.Rec_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rec_.Location = New System.Drawing.Point(512, 32)
        Me.Rec_.Name = "Rec_"
        Me.Rec_.Size = New System.Drawing.Size(26, 19)
        Me.Rec_.TabIndex = 174
        '
        'ta_4
        '
        Me.ta_4.BackColor = System.Drawing.Color.White
        Me.ta_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_4.Location = New System.Drawing.Point(84, 142)
        Me.ta_4.Name = "ta_4"
        Me.ta_4.Size = New System.Drawing.Size(26, 19)
        Me.ta_4.TabIndex = 48
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Black
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(506, 6)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(41, 23)
        Me.Button9.TabIndex = 168
        Me.Button9.Text = "Rec"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'ta_5
        '
        Me.ta_5.BackColor = System.Drawing.Color.White
        Me.ta_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_5.Location = New System.Drawing.Point(84, 166)
        Me.ta_5.Name = "ta_5"
        Me.ta_5.Size = New System.Drawing.Size(26, 19)
        Me.ta_5.TabIndex = 49
        '
        'ims_17
        '
        Me.ims_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_17.ForeColor = System.Drawing.Color.White
        Me.ims_17.Location = New System.Drawing.Point(445, 94)
        Me.ims_17.Name = "ims_17"
        Me.ims_17.Size = New System.Drawing.Size(87, 20)
        Me.ims_17.TabIndex = 165
        Me.ims_17.Text = "0"
        '
        'ta_6
        '
        Me.ta_6.BackColor = System.Drawing.Color.White
        Me.ta_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_6.Location = New System.Drawing.Point(84, 190)
        Me.ta_6.Name = "ta_6"
        Me.ta_6.Size = New System.Drawing.Size(26, 19)
        Me.ta_6.TabIndex = 50
        '
        'ims_16
        '
        Me.ims_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_16.ForeColor = System.Drawing.Color.White
        Me.ims_16.Location = New System.Drawing.Point(445, 70)
        Me.ims_16.Name = "ims_16"
        Me.ims_16.Size = New System.Drawing.Size(87, 20)
        Me.ims_16.TabIndex = 164
        Me.ims_16.Text = "0"
        '
        'ta_8
        '
        Me.ta_8.BackColor = System.Drawing.Color.White
        Me.ta_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_8.Location = New System.Drawing.Point(84, 239)
        Me.ta_8.Name = "ta_8"
        Me.ta_8.Size = New System.Drawing.Size(26, 19)
        Me.ta_8.TabIndex = 52
        '
        'tu_17
        '
        Me.tu_17.BackColor = System.Drawing.Color.White
        Me.tu_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_17.Location = New System.Drawing.Point(398, 95)
        Me.tu_17.Name = "tu_17"
        Me.tu_17.Size = New System.Drawing.Size(26, 19)
        Me.tu_17.TabIndex = 163
        '
        'ta_9
        '
        Me.ta_9.BackColor = System.Drawing.Color.White
        Me.ta_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_9.Location = New System.Drawing.Point(84, 263)
        Me.ta_9.Name = "ta_9"
        Me.ta_9.Size = New System.Drawing.Size(26, 19)
        Me.ta_9.TabIndex = 53
        '
        'tu_16
        '
        Me.tu_16.BackColor = System.Drawing.Color.White
        Me.tu_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tu_16.Location = New System.Drawing.Point(398, 71)
        Me.tu_16.Name = "tu_16"
        Me.tu_16.Size = New System.Drawing.Size(26, 19)
        Me.tu_16.TabIndex = 162
        '
        'ta_10
        '
        Me.ta_10.BackColor = System.Drawing.Color.White
        Me.ta_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_10.Location = New System.Drawing.Point(84, 287)
        Me.ta_10.Name = "ta_10"
        Me.ta_10.Size = New System.Drawing.Size(26, 19)
        Me.ta_10.TabIndex = 54
        '
        'ta_17
        '
        Me.ta_17.BackColor = System.Drawing.Color.White
        Me.ta_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_17.Location = New System.Drawing.Point(347, 95)
        Me.ta_17.Name = "ta_17"
        Me.ta_17.Size = New System.Drawing.Size(26, 19)
        Me.ta_17.TabIndex = 161
        '
        'ta_11
        '
        Me.ta_11.BackColor = System.Drawing.Color.White
        Me.ta_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_11.Location = New System.Drawing.Point(84, 311)
        Me.ta_11.Name = "ta_11"
        Me.ta_11.Size = New System.Drawing.Size(26, 19)
        Me.ta_11.TabIndex = 55
        '
        'ta_16
        '
        Me.ta_16.BackColor = System.Drawing.Color.White
        Me.ta_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_16.Location = New System.Drawing.Point(347, 71)
        Me.ta_16.Name = "ta_16"
        Me.ta_16.Size = New System.Drawing.Size(26, 19)
        Me.ta_16.TabIndex = 160
        '
        'ta_12
        '
        Me.ta_12.BackColor = System.Drawing.Color.White
        Me.ta_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_12.Location = New System.Drawing.Point(84, 335)
        Me.ta_12.Name = "ta_12"
        Me.ta_12.Size = New System.Drawing.Size(26, 19)
        Me.ta_12.TabIndex = 56
        '
        'ta_13
        '
        Me.ta_13.BackColor = System.Drawing.Color.White
        Me.ta_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_13.Location = New System.Drawing.Point(84, 359)
        Me.ta_13.Name = "ta_13"
        Me.ta_13.Size = New System.Drawing.Size(26, 19)
        Me.ta_13.TabIndex = 57
        '
        'ta_14
        '
        Me.ta_14.BackColor = System.Drawing.Color.White
        Me.ta_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_14.Location = New System.Drawing.Point(84, 383)
        Me.ta_14.Name = "ta_14"
        Me.ta_14.Size = New System.Drawing.Size(26, 19)
        Me.ta_14.TabIndex = 58
        '
        'ims_28
        '
        Me.ims_28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_28.ForeColor = System.Drawing.Color.White
        Me.ims_28.Location = New System.Drawing.Point(445, 358)
        Me.ims_28.Name = "ims_28"
        Me.ims_28.Size = New System.Drawing.Size(54, 20)
        Me.ims_28.TabIndex = 157
        Me.ims_28.Text = "0"
        '
        'ta_15
        '
        Me.ta_15.BackColor = System.Drawing.Color.White
        Me.ta_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ta_15.Location = New System.Drawing.Point(84, 407)
        Me.ta_15.Name = "ta_15"
        Me.ta_15.Size = New System.Drawing.Size(26, 19)
        Me.ta_15.TabIndex = 59
        '
        'ims_29
        '
        Me.ims_29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_29.ForeColor = System.Drawing.Color.White
        Me.ims_29.Location = New System.Drawing.Point(445, 382)
        Me.ims_29.Name = "ims_29"
        Me.ims_29.Size = New System.Drawing.Size(87, 20)
        Me.ims_29.TabIndex = 153
        Me.ims_29.Text = "0"
        '
        'ims_27
        '
        Me.ims_27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_27.ForeColor = System.Drawing.Color.White
        Me.ims_27.Location = New System.Drawing.Point(444, 334)
        Me.ims_27.Name = "ims_27"
        Me.ims_27.Size = New System.Drawing.Size(87, 20)
        Me.ims_27.TabIndex = 152
        Me.ims_27.Text = "0"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Location = New System.Drawing.Point(78, 52)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(49, 13)
        Me.Label67.TabIndex = 61
        Me.Label67.Text = "Activado"
        '
        'ims_26
        '
        Me.ims_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ims_26.ForeColor = System.Drawing.Color.White
    End Sub

End Class
