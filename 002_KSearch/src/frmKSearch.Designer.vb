Partial Class frmKSearch
	Inherits System.Windows.Forms.Form
	
	'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKSearch))
		Me.cIdioma07 = New System.Windows.Forms.PictureBox()
		Me.cIdioma06 = New System.Windows.Forms.PictureBox()
		Me.cIdioma05 = New System.Windows.Forms.PictureBox()
		Me.cIdioma04 = New System.Windows.Forms.PictureBox()
		Me.cIdioma03 = New System.Windows.Forms.PictureBox()
		Me.cIdioma02 = New System.Windows.Forms.PictureBox()
		Me.cIdioma01 = New System.Windows.Forms.PictureBox()
		Me.autofill = New System.Windows.Forms.CheckBox()
		Me.lclasse = New System.Windows.Forms.Label()
		Me.m_cFlexGrid1 = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ksp = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ip = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.mac = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dllversion = New System.Windows.Forms.Label()
		Me.SSTab1 = New System.Windows.Forms.TabControl()
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
		Me.cFrame_1 = New System.Windows.Forms.GroupBox()
		Me.eParBackUpHost = New System.Windows.Forms.TextBox()
		Me.cFrame_2 = New System.Windows.Forms.GroupBox()
		Me.eParTOutTCP = New System.Windows.Forms.TextBox()
		Me.chkComAllHost = New System.Windows.Forms.CheckBox()
		Me.lLabel_11 = New System.Windows.Forms.Label()
		Me.eParRemTCP = New System.Windows.Forms.TextBox()
		Me.eParRemUDP = New System.Windows.Forms.TextBox()
		Me.eParRemHost = New System.Windows.Forms.TextBox()
		Me.eParRemKSP = New System.Windows.Forms.TextBox()
		Me.lLabel_7 = New System.Windows.Forms.Label()
		Me.lLabel_9 = New System.Windows.Forms.Label()
		Me.lLabel_8 = New System.Windows.Forms.Label()
		Me.lLabel_6 = New System.Windows.Forms.Label()
		Me.lLabel_10 = New System.Windows.Forms.Label()
		Me.cFrame_0 = New System.Windows.Forms.GroupBox()
		Me.cFrame_3 = New System.Windows.Forms.GroupBox()
		Me.networkcards = New System.Windows.Forms.ComboBox()
		Me.autoconfig = New System.Windows.Forms.Button()
		Me.eParDescrip = New System.Windows.Forms.TextBox()
		Me.opDinamicIP = New System.Windows.Forms.RadioButton()
		Me.opStaticIP = New System.Windows.Forms.RadioButton()
		Me.eParNodeID = New System.Windows.Forms.TextBox()
		Me.eParGateWay = New System.Windows.Forms.TextBox()
		Me.eParNetMask = New System.Windows.Forms.TextBox()
		Me.eParIPAddr = New System.Windows.Forms.TextBox()
		Me.lLabel_5 = New System.Windows.Forms.Label()
		Me.lLabel_4 = New System.Windows.Forms.Label()
		Me.lLabel_3 = New System.Windows.Forms.Label()
		Me.lLabel_2 = New System.Windows.Forms.Label()
		Me.lLabel_1 = New System.Windows.Forms.Label()
		Me.cmdSaveCFG = New System.Windows.Forms.Button()
		Me.cmdLoadCFG = New System.Windows.Forms.Button()
		Me.cmdFactoryCFG = New System.Windows.Forms.Button()
		Me.cmdAplica = New System.Windows.Forms.Button()
		Me.chkCheckCfg = New System.Windows.Forms.CheckBox()
		Me.txtStatus = New System.Windows.Forms.Label()
		Me.lVersion = New System.Windows.Forms.Label()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.cmdBuscar = New System.Windows.Forms.Button()
		Me.chkBroadCast = New System.Windows.Forms.CheckBox()
		Me.Picture2 = New System.Windows.Forms.Panel()
		Me.Picture1 = New System.Windows.Forms.PictureBox()
		Me.lBravero = New System.Windows.Forms.Label()
		Me.lLabel_0 = New System.Windows.Forms.Label()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.txtAddrIP = New System.Windows.Forms.TextBox()
		CType(Me.cIdioma07, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cIdioma06, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cIdioma05, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cIdioma04, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cIdioma03, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cIdioma02, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cIdioma01, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.m_cFlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1.SuspendLayout()
		Me.SSTab1_TabPage0.SuspendLayout()
		Me.cFrame_1.SuspendLayout()
		Me.cFrame_2.SuspendLayout()
		Me.cFrame_0.SuspendLayout()
		Me.cFrame_3.SuspendLayout()
		Me.Picture2.SuspendLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout
		'
		'cIdioma07
		'
		Me.cIdioma07.Location = New System.Drawing.Point(390, 4)
		Me.cIdioma07.Name = "cIdioma07"
		Me.cIdioma07.Size = New System.Drawing.Size(25, 16)
		Me.cIdioma07.TabIndex = 245
		Me.cIdioma07.TabStop = false
		'
		'cIdioma06
		'
		Me.cIdioma06.Location = New System.Drawing.Point(430, 4)
		Me.cIdioma06.Name = "cIdioma06"
		Me.cIdioma06.Size = New System.Drawing.Size(25, 16)
		Me.cIdioma06.TabIndex = 244
		Me.cIdioma06.TabStop = false
		'
		'cIdioma05
		'
		Me.cIdioma05.Location = New System.Drawing.Point(470, 4)
		Me.cIdioma05.Name = "cIdioma05"
		Me.cIdioma05.Size = New System.Drawing.Size(25, 16)
		Me.cIdioma05.TabIndex = 243
		Me.cIdioma05.TabStop = false
		'
		'cIdioma04
		'
		Me.cIdioma04.Location = New System.Drawing.Point(510, 4)
		Me.cIdioma04.Name = "cIdioma04"
		Me.cIdioma04.Size = New System.Drawing.Size(25, 16)
		Me.cIdioma04.TabIndex = 242
		Me.cIdioma04.TabStop = false
		'
		'cIdioma03
		'
		Me.cIdioma03.Location = New System.Drawing.Point(550, 4)
		Me.cIdioma03.Name = "cIdioma03"
		Me.cIdioma03.Size = New System.Drawing.Size(25, 16)
		Me.cIdioma03.TabIndex = 241
		Me.cIdioma03.TabStop = false
		'
		'cIdioma02
		'
		Me.cIdioma02.Location = New System.Drawing.Point(590, 4)
		Me.cIdioma02.Name = "cIdioma02"
		Me.cIdioma02.Size = New System.Drawing.Size(25, 16)
		Me.cIdioma02.TabIndex = 240
		Me.cIdioma02.TabStop = false
		'
		'cIdioma01
		'
		Me.cIdioma01.Location = New System.Drawing.Point(630, 4)
		Me.cIdioma01.Name = "cIdioma01"
		Me.cIdioma01.Size = New System.Drawing.Size(25, 16)
		Me.cIdioma01.TabIndex = 239
		Me.cIdioma01.TabStop = false
		'
		'autofill
		'
		Me.autofill.AutoSize = true
		Me.autofill.Location = New System.Drawing.Point(455, 316)
		Me.autofill.Name = "autofill"
		Me.autofill.Size = New System.Drawing.Size(207, 17)
		Me.autofill.TabIndex = 237
		Me.autofill.Text = "Preechimento automático de campos?"
		Me.autofill.UseVisualStyleBackColor = true
		'
		'lclasse
		'
		Me.lclasse.Location = New System.Drawing.Point(221, 702)
		Me.lclasse.Name = "lclasse"
		Me.lclasse.Size = New System.Drawing.Size(140, 17)
		Me.lclasse.TabIndex = 238
		Me.lclasse.Text = "Class: "
		'
		'm_cFlexGrid1
		'
		Me.m_cFlexGrid1.AllowUserToOrderColumns = true
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.m_cFlexGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
		Me.m_cFlexGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.m_cFlexGrid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.ksp, Me.DataGridViewTextBoxColumn3, Me.ip, Me.mac})
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
		DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.m_cFlexGrid1.DefaultCellStyle = DataGridViewCellStyle2
		Me.m_cFlexGrid1.Location = New System.Drawing.Point(11, 143)
		Me.m_cFlexGrid1.Name = "m_cFlexGrid1"
		Me.m_cFlexGrid1.RowHeadersWidth = 20
		Me.m_cFlexGrid1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.m_cFlexGrid1.Size = New System.Drawing.Size(653, 139)
		Me.m_cFlexGrid1.TabIndex = 236
		'
		'DataGridViewTextBoxColumn1
		'
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
		Me.DataGridViewTextBoxColumn1.HeaderText = "Modelo"
		Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
		Me.DataGridViewTextBoxColumn1.Width = 60
		'
		'DataGridViewTextBoxColumn2
		'
		DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle4
		Me.DataGridViewTextBoxColumn2.HeaderText = "Versão"
		Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
		Me.DataGridViewTextBoxColumn2.Width = 60
		'
		'ksp
		'
		DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.ksp.DefaultCellStyle = DataGridViewCellStyle5
		Me.ksp.HeaderText = "KSP"
		Me.ksp.Name = "ksp"
		Me.ksp.Width = 70
		'
		'DataGridViewTextBoxColumn3
		'
		DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle6
		Me.DataGridViewTextBoxColumn3.HeaderText = "Descrição"
		Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
		Me.DataGridViewTextBoxColumn3.Width = 200
		'
		'ip
		'
		DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.ip.DefaultCellStyle = DataGridViewCellStyle7
		Me.ip.HeaderText = "IPAdress"
		Me.ip.Name = "ip"
		Me.ip.Width = 110
		'
		'mac
		'
		DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.mac.DefaultCellStyle = DataGridViewCellStyle8
		Me.mac.HeaderText = "MAC"
		Me.mac.Name = "mac"
		Me.mac.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.mac.Width = 110
		'
		'dllversion
		'
		Me.dllversion.Location = New System.Drawing.Point(12, 702)
		Me.dllversion.Name = "dllversion"
		Me.dllversion.Size = New System.Drawing.Size(156, 17)
		Me.dllversion.TabIndex = 235
		Me.dllversion.Text = "KNet.dll:"
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(11, 317)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(657, 381)
		Me.SSTab1.TabIndex = 233
		'
		'SSTab1_TabPage0
		'
		Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage0.Controls.Add(Me.cFrame_1)
		Me.SSTab1_TabPage0.Controls.Add(Me.cFrame_0)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdSaveCFG)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdLoadCFG)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdFactoryCFG)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdAplica)
		Me.SSTab1_TabPage0.Controls.Add(Me.chkCheckCfg)
		Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
		Me.SSTab1_TabPage0.Size = New System.Drawing.Size(649, 355)
		Me.SSTab1_TabPage0.TabIndex = 0
		Me.SSTab1_TabPage0.Text = "Configuração"
		'
		'cFrame_1
		'
		Me.cFrame_1.BackColor = System.Drawing.SystemColors.Control
		Me.cFrame_1.Controls.Add(Me.eParBackUpHost)
		Me.cFrame_1.Controls.Add(Me.cFrame_2)
		Me.cFrame_1.Controls.Add(Me.eParRemTCP)
		Me.cFrame_1.Controls.Add(Me.eParRemUDP)
		Me.cFrame_1.Controls.Add(Me.eParRemHost)
		Me.cFrame_1.Controls.Add(Me.eParRemKSP)
		Me.cFrame_1.Controls.Add(Me.lLabel_7)
		Me.cFrame_1.Controls.Add(Me.lLabel_9)
		Me.cFrame_1.Controls.Add(Me.lLabel_8)
		Me.cFrame_1.Controls.Add(Me.lLabel_6)
		Me.cFrame_1.Controls.Add(Me.lLabel_10)
		Me.cFrame_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cFrame_1.Location = New System.Drawing.Point(16, 191)
		Me.cFrame_1.Name = "cFrame_1"
		Me.cFrame_1.Padding = New System.Windows.Forms.Padding(0)
		Me.cFrame_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cFrame_1.Size = New System.Drawing.Size(449, 145)
		Me.cFrame_1.TabIndex = 34
		Me.cFrame_1.TabStop = false
		Me.cFrame_1.Text = "Dados do Host "
		'
		'eParBackUpHost
		'
		Me.eParBackUpHost.AcceptsReturn = true
		Me.eParBackUpHost.BackColor = System.Drawing.SystemColors.Window
		Me.eParBackUpHost.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParBackUpHost.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParBackUpHost.Location = New System.Drawing.Point(104, 48)
		Me.eParBackUpHost.MaxLength = 0
		Me.eParBackUpHost.Name = "eParBackUpHost"
		Me.eParBackUpHost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParBackUpHost.Size = New System.Drawing.Size(105, 20)
		Me.eParBackUpHost.TabIndex = 57
		Me.eParBackUpHost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cFrame_2
		'
		Me.cFrame_2.BackColor = System.Drawing.SystemColors.Control
		Me.cFrame_2.Controls.Add(Me.eParTOutTCP)
		Me.cFrame_2.Controls.Add(Me.chkComAllHost)
		Me.cFrame_2.Controls.Add(Me.lLabel_11)
		Me.cFrame_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cFrame_2.Location = New System.Drawing.Point(232, 16)
		Me.cFrame_2.Name = "cFrame_2"
		Me.cFrame_2.Padding = New System.Windows.Forms.Padding(0)
		Me.cFrame_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cFrame_2.Size = New System.Drawing.Size(209, 121)
		Me.cFrame_2.TabIndex = 35
		Me.cFrame_2.TabStop = false
		Me.cFrame_2.Text = "Configuração TCP"
		'
		'eParTOutTCP
		'
		Me.eParTOutTCP.AcceptsReturn = true
		Me.eParTOutTCP.BackColor = System.Drawing.SystemColors.Window
		Me.eParTOutTCP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParTOutTCP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParTOutTCP.Location = New System.Drawing.Point(128, 88)
		Me.eParTOutTCP.MaxLength = 4
		Me.eParTOutTCP.Name = "eParTOutTCP"
		Me.eParTOutTCP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParTOutTCP.Size = New System.Drawing.Size(49, 20)
		Me.eParTOutTCP.TabIndex = 16
		Me.eParTOutTCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'chkComAllHost
		'
		Me.chkComAllHost.BackColor = System.Drawing.SystemColors.Control
		Me.chkComAllHost.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkComAllHost.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkComAllHost.Location = New System.Drawing.Point(16, 24)
		Me.chkComAllHost.Name = "chkComAllHost"
		Me.chkComAllHost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkComAllHost.Size = New System.Drawing.Size(185, 41)
		Me.chkComAllHost.TabIndex = 14
		Me.chkComAllHost.Text = "Permite a comunicação TCP desde qualquer Host"
		Me.chkComAllHost.UseVisualStyleBackColor = false
		'
		'lLabel_11
		'
		Me.lLabel_11.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_11.Location = New System.Drawing.Point(32, 88)
		Me.lLabel_11.Name = "lLabel_11"
		Me.lLabel_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_11.Size = New System.Drawing.Size(97, 17)
		Me.lLabel_11.TabIndex = 36
		Me.lLabel_11.Text = "TimeOut TCP:"
		'
		'eParRemTCP
		'
		Me.eParRemTCP.AcceptsReturn = true
		Me.eParRemTCP.BackColor = System.Drawing.SystemColors.Window
		Me.eParRemTCP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParRemTCP.Enabled = false
		Me.eParRemTCP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParRemTCP.Location = New System.Drawing.Point(152, 96)
		Me.eParRemTCP.MaxLength = 0
		Me.eParRemTCP.Name = "eParRemTCP"
		Me.eParRemTCP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParRemTCP.Size = New System.Drawing.Size(57, 20)
		Me.eParRemTCP.TabIndex = 12
		Me.eParRemTCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'eParRemUDP
		'
		Me.eParRemUDP.AcceptsReturn = true
		Me.eParRemUDP.BackColor = System.Drawing.SystemColors.Window
		Me.eParRemUDP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParRemUDP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParRemUDP.Location = New System.Drawing.Point(152, 72)
		Me.eParRemUDP.MaxLength = 0
		Me.eParRemUDP.Name = "eParRemUDP"
		Me.eParRemUDP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParRemUDP.Size = New System.Drawing.Size(57, 20)
		Me.eParRemUDP.TabIndex = 11
		Me.eParRemUDP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'eParRemHost
		'
		Me.eParRemHost.AcceptsReturn = true
		Me.eParRemHost.BackColor = System.Drawing.SystemColors.Window
		Me.eParRemHost.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParRemHost.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParRemHost.Location = New System.Drawing.Point(104, 22)
		Me.eParRemHost.MaxLength = 0
		Me.eParRemHost.Name = "eParRemHost"
		Me.eParRemHost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParRemHost.Size = New System.Drawing.Size(105, 20)
		Me.eParRemHost.TabIndex = 10
		Me.eParRemHost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'eParRemKSP
		'
		Me.eParRemKSP.AcceptsReturn = true
		Me.eParRemKSP.BackColor = System.Drawing.SystemColors.Window
		Me.eParRemKSP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParRemKSP.Enabled = false
		Me.eParRemKSP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParRemKSP.Location = New System.Drawing.Point(152, 120)
		Me.eParRemKSP.MaxLength = 0
		Me.eParRemKSP.Name = "eParRemKSP"
		Me.eParRemKSP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParRemKSP.Size = New System.Drawing.Size(57, 20)
		Me.eParRemKSP.TabIndex = 13
		Me.eParRemKSP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'lLabel_7
		'
		Me.lLabel_7.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_7.Location = New System.Drawing.Point(16, 48)
		Me.lLabel_7.Name = "lLabel_7"
		Me.lLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_7.Size = New System.Drawing.Size(89, 17)
		Me.lLabel_7.TabIndex = 58
		Me.lLabel_7.Text = "Backup Host:"
		'
		'lLabel_9
		'
		Me.lLabel_9.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_9.Enabled = false
		Me.lLabel_9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_9.Location = New System.Drawing.Point(16, 96)
		Me.lLabel_9.Name = "lLabel_9"
		Me.lLabel_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_9.Size = New System.Drawing.Size(139, 17)
		Me.lLabel_9.TabIndex = 40
		Me.lLabel_9.Text = "Remote Port KSP-TCP:"
		'
		'lLabel_8
		'
		Me.lLabel_8.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_8.Location = New System.Drawing.Point(16, 72)
		Me.lLabel_8.Name = "lLabel_8"
		Me.lLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_8.Size = New System.Drawing.Size(130, 17)
		Me.lLabel_8.TabIndex = 39
		Me.lLabel_8.Text = "Remote Port UDP:"
		'
		'lLabel_6
		'
		Me.lLabel_6.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_6.Location = New System.Drawing.Point(16, 24)
		Me.lLabel_6.Name = "lLabel_6"
		Me.lLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_6.Size = New System.Drawing.Size(89, 17)
		Me.lLabel_6.TabIndex = 38
		Me.lLabel_6.Text = "Remote Host:"
		'
		'lLabel_10
		'
		Me.lLabel_10.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_10.Enabled = false
		Me.lLabel_10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_10.Location = New System.Drawing.Point(16, 120)
		Me.lLabel_10.Name = "lLabel_10"
		Me.lLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_10.Size = New System.Drawing.Size(139, 17)
		Me.lLabel_10.TabIndex = 37
		Me.lLabel_10.Text = "Remote Port KSP:"
		'
		'cFrame_0
		'
		Me.cFrame_0.BackColor = System.Drawing.SystemColors.Control
		Me.cFrame_0.Controls.Add(Me.cFrame_3)
		Me.cFrame_0.Controls.Add(Me.eParDescrip)
		Me.cFrame_0.Controls.Add(Me.opDinamicIP)
		Me.cFrame_0.Controls.Add(Me.opStaticIP)
		Me.cFrame_0.Controls.Add(Me.eParNodeID)
		Me.cFrame_0.Controls.Add(Me.eParGateWay)
		Me.cFrame_0.Controls.Add(Me.eParNetMask)
		Me.cFrame_0.Controls.Add(Me.eParIPAddr)
		Me.cFrame_0.Controls.Add(Me.lLabel_5)
		Me.cFrame_0.Controls.Add(Me.lLabel_4)
		Me.cFrame_0.Controls.Add(Me.lLabel_3)
		Me.cFrame_0.Controls.Add(Me.lLabel_2)
		Me.cFrame_0.Controls.Add(Me.lLabel_1)
		Me.cFrame_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cFrame_0.Location = New System.Drawing.Point(16, 7)
		Me.cFrame_0.Name = "cFrame_0"
		Me.cFrame_0.Padding = New System.Windows.Forms.Padding(0)
		Me.cFrame_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cFrame_0.Size = New System.Drawing.Size(449, 177)
		Me.cFrame_0.TabIndex = 41
		Me.cFrame_0.TabStop = false
		Me.cFrame_0.Text = "Dados do terminal"
		'
		'cFrame_3
		'
		Me.cFrame_3.BackColor = System.Drawing.SystemColors.Control
		Me.cFrame_3.Controls.Add(Me.networkcards)
		Me.cFrame_3.Controls.Add(Me.autoconfig)
		Me.cFrame_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cFrame_3.Location = New System.Drawing.Point(257, 16)
		Me.cFrame_3.Name = "cFrame_3"
		Me.cFrame_3.Size = New System.Drawing.Size(183, 87)
		Me.cFrame_3.TabIndex = 57
		Me.cFrame_3.TabStop = false
		Me.cFrame_3.Text = "Configuración automática"
		'
		'networkcards
		'
		Me.networkcards.FormattingEnabled = true
		Me.networkcards.Location = New System.Drawing.Point(12, 19)
		Me.networkcards.Name = "networkcards"
		Me.networkcards.Size = New System.Drawing.Size(160, 21)
		Me.networkcards.TabIndex = 62
		Me.networkcards.Text = "Select one network adptar"
		Me.networkcards.Visible = false
		'
		'autoconfig
		'
		Me.autoconfig.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
		Me.autoconfig.Location = New System.Drawing.Point(12, 41)
		Me.autoconfig.Name = "autoconfig"
		Me.autoconfig.Size = New System.Drawing.Size(161, 35)
		Me.autoconfig.TabIndex = 61
		Me.autoconfig.Text = "Auto Config"
		Me.autoconfig.UseVisualStyleBackColor = true
		'
		'eParDescrip
		'
		Me.eParDescrip.AcceptsReturn = true
		Me.eParDescrip.BackColor = System.Drawing.SystemColors.Window
		Me.eParDescrip.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParDescrip.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParDescrip.Location = New System.Drawing.Point(96, 152)
		Me.eParDescrip.MaxLength = 0
		Me.eParDescrip.Name = "eParDescrip"
		Me.eParDescrip.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParDescrip.Size = New System.Drawing.Size(329, 20)
		Me.eParDescrip.TabIndex = 55
		'
		'opDinamicIP
		'
		Me.opDinamicIP.BackColor = System.Drawing.SystemColors.Control
		Me.opDinamicIP.Cursor = System.Windows.Forms.Cursors.Default
		Me.opDinamicIP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opDinamicIP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opDinamicIP.Location = New System.Drawing.Point(16, 24)
		Me.opDinamicIP.Name = "opDinamicIP"
		Me.opDinamicIP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opDinamicIP.Size = New System.Drawing.Size(257, 17)
		Me.opDinamicIP.TabIndex = 4
		Me.opDinamicIP.TabStop = true
		Me.opDinamicIP.Text = "Obter um IP automáticamente"
		Me.opDinamicIP.UseVisualStyleBackColor = false
		'
		'opStaticIP
		'
		Me.opStaticIP.BackColor = System.Drawing.SystemColors.Control
		Me.opStaticIP.Cursor = System.Windows.Forms.Cursors.Default
		Me.opStaticIP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opStaticIP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opStaticIP.Location = New System.Drawing.Point(16, 48)
		Me.opStaticIP.Name = "opStaticIP"
		Me.opStaticIP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opStaticIP.Size = New System.Drawing.Size(249, 17)
		Me.opStaticIP.TabIndex = 5
		Me.opStaticIP.TabStop = true
		Me.opStaticIP.Text = "Usar o seguinte IP"
		Me.opStaticIP.UseVisualStyleBackColor = false
		'
		'eParNodeID
		'
		Me.eParNodeID.AcceptsReturn = true
		Me.eParNodeID.BackColor = System.Drawing.SystemColors.Window
		Me.eParNodeID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParNodeID.Enabled = false
		Me.eParNodeID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParNodeID.Location = New System.Drawing.Point(360, 120)
		Me.eParNodeID.MaxLength = 4
		Me.eParNodeID.Name = "eParNodeID"
		Me.eParNodeID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParNodeID.Size = New System.Drawing.Size(49, 20)
		Me.eParNodeID.TabIndex = 9
		Me.eParNodeID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'eParGateWay
		'
		Me.eParGateWay.AcceptsReturn = true
		Me.eParGateWay.BackColor = System.Drawing.SystemColors.Window
		Me.eParGateWay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParGateWay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParGateWay.Location = New System.Drawing.Point(136, 120)
		Me.eParGateWay.MaxLength = 0
		Me.eParGateWay.Name = "eParGateWay"
		Me.eParGateWay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParGateWay.Size = New System.Drawing.Size(105, 20)
		Me.eParGateWay.TabIndex = 8
		Me.eParGateWay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'eParNetMask
		'
		Me.eParNetMask.AcceptsReturn = true
		Me.eParNetMask.BackColor = System.Drawing.SystemColors.Window
		Me.eParNetMask.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParNetMask.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParNetMask.Location = New System.Drawing.Point(136, 96)
		Me.eParNetMask.MaxLength = 0
		Me.eParNetMask.Name = "eParNetMask"
		Me.eParNetMask.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParNetMask.Size = New System.Drawing.Size(105, 20)
		Me.eParNetMask.TabIndex = 7
		Me.eParNetMask.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'eParIPAddr
		'
		Me.eParIPAddr.AcceptsReturn = true
		Me.eParIPAddr.BackColor = System.Drawing.SystemColors.Window
		Me.eParIPAddr.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.eParIPAddr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.eParIPAddr.Location = New System.Drawing.Point(136, 72)
		Me.eParIPAddr.MaxLength = 0
		Me.eParIPAddr.Name = "eParIPAddr"
		Me.eParIPAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.eParIPAddr.Size = New System.Drawing.Size(105, 20)
		Me.eParIPAddr.TabIndex = 6
		Me.eParIPAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'lLabel_5
		'
		Me.lLabel_5.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_5.Enabled = false
		Me.lLabel_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_5.Location = New System.Drawing.Point(16, 152)
		Me.lLabel_5.Name = "lLabel_5"
		Me.lLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_5.Size = New System.Drawing.Size(81, 17)
		Me.lLabel_5.TabIndex = 56
		Me.lLabel_5.Text = "Descrição :"
		'
		'lLabel_4
		'
		Me.lLabel_4.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_4.Enabled = false
		Me.lLabel_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_4.Location = New System.Drawing.Point(288, 120)
		Me.lLabel_4.Name = "lLabel_4"
		Me.lLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_4.Size = New System.Drawing.Size(73, 17)
		Me.lLabel_4.TabIndex = 47
		Me.lLabel_4.Text = "NodeID:"
		'
		'lLabel_3
		'
		Me.lLabel_3.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_3.Location = New System.Drawing.Point(56, 120)
		Me.lLabel_3.Name = "lLabel_3"
		Me.lLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_3.Size = New System.Drawing.Size(81, 17)
		Me.lLabel_3.TabIndex = 44
		Me.lLabel_3.Text = "GateWay:"
		'
		'lLabel_2
		'
		Me.lLabel_2.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_2.Location = New System.Drawing.Point(56, 96)
		Me.lLabel_2.Name = "lLabel_2"
		Me.lLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_2.Size = New System.Drawing.Size(81, 17)
		Me.lLabel_2.TabIndex = 43
		Me.lLabel_2.Text = "NetMask:"
		'
		'lLabel_1
		'
		Me.lLabel_1.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_1.Location = New System.Drawing.Point(56, 72)
		Me.lLabel_1.Name = "lLabel_1"
		Me.lLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_1.Size = New System.Drawing.Size(81, 17)
		Me.lLabel_1.TabIndex = 42
		Me.lLabel_1.Text = "IP Address:"
		'
		'cmdSaveCFG
		'
		Me.cmdSaveCFG.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSaveCFG.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveCFG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdSaveCFG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveCFG.Location = New System.Drawing.Point(480, 192)
		Me.cmdSaveCFG.Name = "cmdSaveCFG"
		Me.cmdSaveCFG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveCFG.Size = New System.Drawing.Size(161, 37)
		Me.cmdSaveCFG.TabIndex = 17
		Me.cmdSaveCFG.Text = "&Escrever configuração"
		Me.cmdSaveCFG.UseVisualStyleBackColor = false
		'
		'cmdLoadCFG
		'
		Me.cmdLoadCFG.BackColor = System.Drawing.SystemColors.Control
		Me.cmdLoadCFG.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLoadCFG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdLoadCFG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLoadCFG.Location = New System.Drawing.Point(480, 144)
		Me.cmdLoadCFG.Name = "cmdLoadCFG"
		Me.cmdLoadCFG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLoadCFG.Size = New System.Drawing.Size(161, 37)
		Me.cmdLoadCFG.TabIndex = 15
		Me.cmdLoadCFG.Text = "&Ler configuração"
		Me.cmdLoadCFG.UseVisualStyleBackColor = false
		'
		'cmdFactoryCFG
		'
		Me.cmdFactoryCFG.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFactoryCFG.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFactoryCFG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdFactoryCFG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFactoryCFG.Location = New System.Drawing.Point(480, 240)
		Me.cmdFactoryCFG.Name = "cmdFactoryCFG"
		Me.cmdFactoryCFG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFactoryCFG.Size = New System.Drawing.Size(161, 37)
		Me.cmdFactoryCFG.TabIndex = 19
		Me.cmdFactoryCFG.Text = "&Carregar valores de fábrica"
		Me.cmdFactoryCFG.UseVisualStyleBackColor = false
		'
		'cmdAplica
		'
		Me.cmdAplica.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAplica.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAplica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdAplica.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAplica.Location = New System.Drawing.Point(480, 287)
		Me.cmdAplica.Name = "cmdAplica"
		Me.cmdAplica.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAplica.Size = New System.Drawing.Size(161, 37)
		Me.cmdAplica.TabIndex = 18
		Me.cmdAplica.Text = "&Aplicar configurações"
		Me.cmdAplica.UseVisualStyleBackColor = false
		'
		'chkCheckCfg
		'
		Me.chkCheckCfg.BackColor = System.Drawing.SystemColors.Control
		Me.chkCheckCfg.Checked = true
		Me.chkCheckCfg.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkCheckCfg.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCheckCfg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCheckCfg.Location = New System.Drawing.Point(481, 331)
		Me.chkCheckCfg.Name = "chkCheckCfg"
		Me.chkCheckCfg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCheckCfg.Size = New System.Drawing.Size(161, 17)
		Me.chkCheckCfg.TabIndex = 59
		Me.chkCheckCfg.Text = "Comprovar configuração."
		Me.chkCheckCfg.UseVisualStyleBackColor = false
		'
		'txtStatus
		'
		Me.txtStatus.BackColor = System.Drawing.SystemColors.Control
		Me.txtStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtStatus.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.txtStatus.Location = New System.Drawing.Point(11, 290)
		Me.txtStatus.Name = "txtStatus"
		Me.txtStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStatus.Size = New System.Drawing.Size(657, 25)
		Me.txtStatus.TabIndex = 234
		Me.txtStatus.Text = "----"
		Me.txtStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lVersion
		'
		Me.lVersion.BackColor = System.Drawing.SystemColors.Control
		Me.lVersion.Cursor = System.Windows.Forms.Cursors.Default
		Me.lVersion.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lVersion.Location = New System.Drawing.Point(380, 702)
		Me.lVersion.Name = "lVersion"
		Me.lVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lVersion.Size = New System.Drawing.Size(288, 17)
		Me.lVersion.TabIndex = 232
		Me.lVersion.Text = "V1.06 - 23/02/12 - XYZ/QRST - BRAVERO Group"
		Me.lVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(204, 26)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(145, 57)
		Me.cmdCancel.TabIndex = 228
		Me.cmdCancel.Text = "Cancelar"
		Me.cmdCancel.UseVisualStyleBackColor = false
		'
		'cmdBuscar
		'
		Me.cmdBuscar.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBuscar.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBuscar.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdBuscar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBuscar.Location = New System.Drawing.Point(28, 26)
		Me.cmdBuscar.Name = "cmdBuscar"
		Me.cmdBuscar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBuscar.Size = New System.Drawing.Size(145, 57)
		Me.cmdBuscar.TabIndex = 227
		Me.cmdBuscar.Text = "Buscar"
		Me.cmdBuscar.UseVisualStyleBackColor = false
		'
		'chkBroadCast
		'
		Me.chkBroadCast.BackColor = System.Drawing.SystemColors.Control
		Me.chkBroadCast.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBroadCast.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBroadCast.Location = New System.Drawing.Point(28, 94)
		Me.chkBroadCast.Name = "chkBroadCast"
		Me.chkBroadCast.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBroadCast.Size = New System.Drawing.Size(305, 17)
		Me.chkBroadCast.TabIndex = 229
		Me.chkBroadCast.Text = "Forçar resposta dos equipamentos"
		Me.chkBroadCast.UseVisualStyleBackColor = false
		'
		'Picture2
		'
		Me.Picture2.BackColor = System.Drawing.Color.White
		Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture2.Controls.Add(Me.Picture1)
		Me.Picture2.Controls.Add(Me.lBravero)
		Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture2.Location = New System.Drawing.Point(380, 26)
		Me.Picture2.Name = "Picture2"
		Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture2.Size = New System.Drawing.Size(281, 105)
		Me.Picture2.TabIndex = 231
		Me.Picture2.TabStop = true
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.White
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"),System.Drawing.Image)
		Me.Picture1.Location = New System.Drawing.Point(32, 16)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(206, 58)
		Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Picture1.TabIndex = 25
		Me.Picture1.TabStop = false
		'
		'lBravero
		'
		Me.lBravero.BackColor = System.Drawing.Color.White
		Me.lBravero.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lBravero.ForeColor = System.Drawing.Color.Blue
		Me.lBravero.Location = New System.Drawing.Point(96, 80)
		Me.lBravero.Name = "lBravero"
		Me.lBravero.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lBravero.Size = New System.Drawing.Size(145, 17)
		Me.lBravero.TabIndex = 26
		Me.lBravero.Text = "www.vendor.example"
		Me.lBravero.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lLabel_0
		'
		Me.lLabel_0.BackColor = System.Drawing.SystemColors.Control
		Me.lLabel_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lLabel_0.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lLabel_0.Location = New System.Drawing.Point(14, 114)
		Me.lLabel_0.Name = "lLabel_0"
		Me.lLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lLabel_0.Size = New System.Drawing.Size(236, 17)
		Me.lLabel_0.TabIndex = 230
		Me.lLabel_0.Text = "Equipamentos encontrados :"
		'
		'txtAddrIP
		'
		Me.txtAddrIP.AcceptsReturn = true
		Me.txtAddrIP.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddrIP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddrIP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddrIP.Location = New System.Drawing.Point(256, 111)
		Me.txtAddrIP.MaxLength = 0
		Me.txtAddrIP.Name = "txtAddrIP"
		Me.txtAddrIP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddrIP.Size = New System.Drawing.Size(105, 20)
		Me.txtAddrIP.TabIndex = 246
		Me.txtAddrIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'frmKSearch
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(679, 720)
		Me.Controls.Add(Me.txtAddrIP)
		Me.Controls.Add(Me.cIdioma07)
		Me.Controls.Add(Me.cIdioma06)
		Me.Controls.Add(Me.cIdioma05)
		Me.Controls.Add(Me.cIdioma04)
		Me.Controls.Add(Me.cIdioma03)
		Me.Controls.Add(Me.cIdioma02)
		Me.Controls.Add(Me.cIdioma01)
		Me.Controls.Add(Me.autofill)
		Me.Controls.Add(Me.lclasse)
		Me.Controls.Add(Me.m_cFlexGrid1)
		Me.Controls.Add(Me.dllversion)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.txtStatus)
		Me.Controls.Add(Me.lVersion)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdBuscar)
		Me.Controls.Add(Me.chkBroadCast)
		Me.Controls.Add(Me.Picture2)
		Me.Controls.Add(Me.lLabel_0)
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.Name = "frmKSearch"
		Me.Text = "KSearch - Servicio de localización"
		CType(Me.cIdioma07, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cIdioma06, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cIdioma05, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cIdioma04, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cIdioma03, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cIdioma02, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cIdioma01, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.m_cFlexGrid1, System.ComponentModel.ISupportInitialize).EndInit
		Me.SSTab1.ResumeLayout(false)
		Me.SSTab1_TabPage0.ResumeLayout(false)
		Me.cFrame_1.ResumeLayout(false)
		Me.cFrame_1.PerformLayout
		Me.cFrame_2.ResumeLayout(false)
		Me.cFrame_2.PerformLayout
		Me.cFrame_0.ResumeLayout(false)
		Me.cFrame_0.PerformLayout
		Me.cFrame_3.ResumeLayout(false)
		Me.Picture2.ResumeLayout(false)
		Me.Picture2.PerformLayout
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
	End Class
