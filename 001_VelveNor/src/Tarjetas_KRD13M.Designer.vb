Partial Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.r_2 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.c_14 = New System.Windows.Forms.Label
        Me.c_13 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.c_12 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.c_11 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.c_10 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.c_9 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.c_7 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.c_6 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.c_2 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.c_5 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.c_1 = New System.Windows.Forms.Label
        Me.c_8 = New System.Windows.Forms.TextBox
        Me.c_3 = New System.Windows.Forms.Label
        Me.c_4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label61 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.a_2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.a_5 = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.a_9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.a_1 = New System.Windows.Forms.Label
        Me.a_8 = New System.Windows.Forms.TextBox
        Me.a_3 = New System.Windows.Forms.Label
        Me.a_7 = New System.Windows.Forms.Label
        Me.a_4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.a_6 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.cFrame_01 = New System.Windows.Forms.GroupBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.cSelPosKey = New System.Windows.Forms.ComboBox
        Me.cWriteKey = New System.Windows.Forms.Button
        Me.eValKey = New System.Windows.Forms.TextBox
        Me.cLabel_13 = New System.Windows.Forms.Label
        Me.cLabel_14 = New System.Windows.Forms.Label
        Me.cmdConfig = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.cmdStop = New System.Windows.Forms.Button
        Me.txtWriteBlock = New System.Windows.Forms.TextBox
        Me.cLabel_20 = New System.Windows.Forms.Label
        Me.cmdStart = New System.Windows.Forms.Button
        Me.cmdGetFrwVersion = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdHotReset = New System.Windows.Forms.Button
        Me.cmdTestLink = New System.Windows.Forms.Button
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label41 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.u_5 = New System.Windows.Forms.Label
        Me.u_4 = New System.Windows.Forms.Label
        Me.u_1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.u_3 = New System.Windows.Forms.TextBox
        Me.U_2 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.n_s = New System.Windows.Forms.Label
        Me.s_a = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Button14 = New System.Windows.Forms.Button
        Me.s_r = New System.Windows.Forms.TextBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.consul_saldo = New System.Windows.Forms.TextBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label44 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtsalval = New System.Windows.Forms.TextBox
        Me.Button13 = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label51 = New System.Windows.Forms.Label
        Me.tr_5 = New System.Windows.Forms.Label
        Me.tr_2 = New System.Windows.Forms.TextBox
        Me.tr_4 = New System.Windows.Forms.Label
        Me.tr_3 = New System.Windows.Forms.TextBox
        Me.tr_1 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.s2 = New System.Windows.Forms.TextBox
        Me.s1 = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.n_saldo = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Salir = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.cmdActivate0 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cSelKeyNum01 = New System.Windows.Forms.ComboBox
        Me.cSelKeyType01 = New System.Windows.Forms.ComboBox
        Me.cSelSector01 = New System.Windows.Forms.ComboBox
        Me.chkLogin01 = New System.Windows.Forms.CheckBox
        Me.cLabel_15 = New System.Windows.Forms.Label
        Me.cLabel_16 = New System.Windows.Forms.Label
        Me.cLabel_17 = New System.Windows.Forms.Label
        Me.cInfoKSP = New System.Windows.Forms.Label
        Me.pKSP = New System.Windows.Forms.TabPage
        Me.sKSPLocPort = New System.Windows.Forms.TextBox
        Me.txtKSPNodeId = New System.Windows.Forms.TextBox
        Me.cmdOpenKSP = New System.Windows.Forms.Button
        Me.txtKSPAppId = New System.Windows.Forms.TextBox
        Me.cmdCloseKSP = New System.Windows.Forms.Button
        Me.txtKSPAddr = New System.Windows.Forms.TextBox
        Me.cLabel_07 = New System.Windows.Forms.Label
        Me.cLabel_06 = New System.Windows.Forms.Label
        Me.cLabel_04 = New System.Windows.Forms.Label
        Me.cLabel_05 = New System.Windows.Forms.Label
        Me.txtUDPAddr = New System.Windows.Forms.TextBox
        Me.cmdOpenUDP = New System.Windows.Forms.Button
        Me.cInfoUDP = New System.Windows.Forms.Label
        Me.cLabel_03 = New System.Windows.Forms.Label
        Me.pUDP = New System.Windows.Forms.TabPage
        Me.cmdCloseUDP = New System.Windows.Forms.Button
        Me.cInfoTCP = New System.Windows.Forms.Label
        Me.cFrame_02 = New System.Windows.Forms.GroupBox
        Me.cmdActivate1 = New System.Windows.Forms.Button
        Me.cmdActivate2 = New System.Windows.Forms.Button
        Me.cmdActivate3 = New System.Windows.Forms.Button
        Me.cmdActivateRele = New System.Windows.Forms.Button
        Me.cmdTxDigitalInput = New System.Windows.Forms.Button
        Me.chkCompletVersion = New System.Windows.Forms.CheckBox
        Me.chkHalt01 = New System.Windows.Forms.CheckBox
        Me.pBlock = New System.Windows.Forms.TabPage
        Me.chkSelect01 = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cSelRBlock01 = New System.Windows.Forms.ComboBox
        Me.chkReadBlock01 = New System.Windows.Forms.CheckBox
        Me.cLabel_18 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cSelWBlock = New System.Windows.Forms.ComboBox
        Me.chkWriteReadBlock = New System.Windows.Forms.CheckBox
        Me.chkWriteBlock = New System.Windows.Forms.CheckBox
        Me.cLabel_19 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cSelBOBlock = New System.Windows.Forms.ComboBox
        Me.cSelBDBlock = New System.Windows.Forms.ComboBox
        Me.chkBackupRead = New System.Windows.Forms.CheckBox
        Me.chkBackup = New System.Windows.Forms.CheckBox
        Me.cLabel_22 = New System.Windows.Forms.Label
        Me.cLabel_21 = New System.Windows.Forms.Label
        Me.cLabel_23 = New System.Windows.Forms.Label
        Me.tabAutoRun = New System.Windows.Forms.TabControl
        Me.pSector = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cSelKeyNum02 = New System.Windows.Forms.ComboBox
        Me.cSelKeyType02 = New System.Windows.Forms.ComboBox
        Me.cSelSector02 = New System.Windows.Forms.ComboBox
        Me.chkLogin02 = New System.Windows.Forms.CheckBox
        Me.clabel_24 = New System.Windows.Forms.Label
        Me.clabel_25 = New System.Windows.Forms.Label
        Me.clabel_26 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkReadSector = New System.Windows.Forms.CheckBox
        Me.Frame9 = New System.Windows.Forms.GroupBox
        Me.txtWriteSector2 = New System.Windows.Forms.TextBox
        Me.clabel_29 = New System.Windows.Forms.Label
        Me.txtWriteSector1 = New System.Windows.Forms.TextBox
        Me.clabel_28 = New System.Windows.Forms.Label
        Me.txtWriteSector0 = New System.Windows.Forms.TextBox
        Me.chkWriteSector = New System.Windows.Forms.CheckBox
        Me.cLabel_27 = New System.Windows.Forms.Label
        Me.chkHalt02 = New System.Windows.Forms.CheckBox
        Me.chkSelect02 = New System.Windows.Forms.CheckBox
        Me.pValue = New System.Windows.Forms.TabPage
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.cSelKeyNum03 = New System.Windows.Forms.ComboBox
        Me.cSelKeyType03 = New System.Windows.Forms.ComboBox
        Me.cSelSector03 = New System.Windows.Forms.ComboBox
        Me.chkLogin03 = New System.Windows.Forms.CheckBox
        Me.clabel_30 = New System.Windows.Forms.Label
        Me.clabel_31 = New System.Windows.Forms.Label
        Me.clabel_32 = New System.Windows.Forms.Label
        Me.chkHalt03 = New System.Windows.Forms.CheckBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.cSelRBlock03 = New System.Windows.Forms.ComboBox
        Me.chkReadBlock03 = New System.Windows.Forms.CheckBox
        Me.clabel_33 = New System.Windows.Forms.Label
        Me.Frame12 = New System.Windows.Forms.GroupBox
        Me.cSelROBlock = New System.Windows.Forms.ComboBox
        Me.cSelRDBlock = New System.Windows.Forms.ComboBox
        Me.clabel_38 = New System.Windows.Forms.Label
        Me.clabel_37 = New System.Windows.Forms.Label
        Me.clabel_39 = New System.Windows.Forms.Label
        Me.chkRestore = New System.Windows.Forms.CheckBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cSelIncDec = New System.Windows.Forms.ComboBox
        Me.clabel_35 = New System.Windows.Forms.Label
        Me.cSelIOBlock = New System.Windows.Forms.ComboBox
        Me.cSelIDBlock = New System.Windows.Forms.ComboBox
        Me.clabel_34 = New System.Windows.Forms.Label
        Me.clabel_36 = New System.Windows.Forms.Label
        Me.chkIncDec = New System.Windows.Forms.CheckBox
        Me.txtIncrValue = New System.Windows.Forms.TextBox
        Me.chkSelect03 = New System.Windows.Forms.CheckBox
        Me.pGeneral = New System.Windows.Forms.TabPage
        Me.cFrame_00 = New System.Windows.Forms.GroupBox
        Me.cConfig = New System.Windows.Forms.Button
        Me.cShutDown = New System.Windows.Forms.Button
        Me.cLedGreen = New System.Windows.Forms.Button
        Me.cLedRed = New System.Windows.Forms.Button
        Me.cBeeper = New System.Windows.Forms.Button
        Me.cTestLink = New System.Windows.Forms.Button
        Me.cStartUp = New System.Windows.Forms.Button
        Me.cGetFWVersion = New System.Windows.Forms.Button
        Me.cWakeUp = New System.Windows.Forms.Button
        Me.pAutoRun = New System.Windows.Forms.TabPage
        Me.pSVR = New System.Windows.Forms.TabPage
        Me.cInfoSVR = New System.Windows.Forms.Label
        Me.txtSVRNodeId = New System.Windows.Forms.TextBox
        Me.txtSVRAppId = New System.Windows.Forms.TextBox
        Me.cLabel_10 = New System.Windows.Forms.Label
        Me.cLabel_09 = New System.Windows.Forms.Label
        Me.sSVRLocPort = New System.Windows.Forms.TextBox
        Me.cLabel_08 = New System.Windows.Forms.Label
        Me.cmdCloseSVR = New System.Windows.Forms.Button
        Me.cmdOpenSVR = New System.Windows.Forms.Button
        Me.cInfoCOM = New System.Windows.Forms.Label
        Me.cTabControl2 = New System.Windows.Forms.TabControl
        Me.pBiomax = New System.Windows.Forms.TabPage
        Me.clear = New System.Windows.Forms.Button
        Me.clabel_02 = New System.Windows.Forms.Label
        Me.pTCP = New System.Windows.Forms.TabPage
        Me.cmdCloseTCP = New System.Windows.Forms.Button
        Me.txtTCPAddr = New System.Windows.Forms.TextBox
        Me.cmdOpenTCP = New System.Windows.Forms.Button
        Me.chkDirectMode = New System.Windows.Forms.CheckBox
        Me.cSelBioPort = New System.Windows.Forms.ComboBox
        Me.cSelMode = New System.Windows.Forms.ComboBox
        Me.cLabel_11 = New System.Windows.Forms.Label
        Me.cLabel_12 = New System.Windows.Forms.Label
        Me.frmBiomax = New System.Windows.Forms.GroupBox
        Me.chkBioMax2 = New System.Windows.Forms.CheckBox
        Me.cmdOpenCOM = New System.Windows.Forms.Button
        Me.Label43 = New System.Windows.Forms.Label
        Me.cSelCOM = New System.Windows.Forms.ComboBox
        Me.cSelBaudRate = New System.Windows.Forms.ComboBox
        Me.clabel_01 = New System.Windows.Forms.Label
        Me.clabel_00 = New System.Windows.Forms.Label
        Me.cmdCloseCOM = New System.Windows.Forms.Button
        Me.pCOM = New System.Windows.Forms.TabPage
        Me.Button11 = New System.Windows.Forms.Button
        Me.cmdScanCOM = New System.Windows.Forms.Button
        Me.cTabControl1 = New System.Windows.Forms.TabControl
        Me.cInfoDLL = New System.Windows.Forms.Label
        Me.listInfo = New System.Windows.Forms.ListBox
        Me.cVersion = New System.Windows.Forms.Label
        Me.cKimaldi = New System.Windows.Forms.Label
        Me.Picture3 = New System.Windows.Forms.Panel
        Me.cBravero = New System.Windows.Forms.Label
        Me.Picture4 = New System.Windows.Forms.PictureBox
        Me.cIdioma07 = New System.Windows.Forms.PictureBox
        Me.cIdioma06 = New System.Windows.Forms.PictureBox
        Me.cIdioma05 = New System.Windows.Forms.PictureBox
        Me.cIdioma04 = New System.Windows.Forms.PictureBox
        Me.cIdioma03 = New System.Windows.Forms.PictureBox
        Me.cIdioma02 = New System.Windows.Forms.PictureBox
        Me.cIdioma01 = New System.Windows.Forms.PictureBox
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label55 = New System.Windows.Forms.Label
        Me.id_tarj = New System.Windows.Forms.Label
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.cFrame_01.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pKSP.SuspendLayout()
        Me.pUDP.SuspendLayout()
        Me.cFrame_02.SuspendLayout()
        Me.pBlock.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabAutoRun.SuspendLayout()
        Me.pSector.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.pValue.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Frame12.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.pGeneral.SuspendLayout()
        Me.cFrame_00.SuspendLayout()
        Me.pAutoRun.SuspendLayout()
        Me.pSVR.SuspendLayout()
        Me.cTabControl2.SuspendLayout()
        Me.pBiomax.SuspendLayout()
        Me.pTCP.SuspendLayout()
        Me.frmBiomax.SuspendLayout()
        Me.pCOM.SuspendLayout()
        Me.cTabControl1.SuspendLayout()
        Me.Picture3.SuspendLayout()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cIdioma01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'r_2
        '
        Me.r_2.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_2.Location = New System.Drawing.Point(153, 107)
        Me.r_2.MaxLength = 4
        Me.r_2.Name = "r_2"
        Me.r_2.Size = New System.Drawing.Size(120, 65)
        Me.r_2.TabIndex = 276
        Me.r_2.Text = "0000"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.Color.DimGray
        Me.Label63.Location = New System.Drawing.Point(274, 56)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(79, 13)
        Me.Label63.TabIndex = 314
        Me.Label63.Text = "Digitos internos"
        Me.Label63.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.c_14)
        Me.TabPage2.Controls.Add(Me.c_13)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.c_12)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.c_11)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.c_10)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.c_9)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.c_7)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.c_6)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.c_2)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.c_5)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.c_1)
        Me.TabPage2.Controls.Add(Me.c_8)
        Me.TabPage2.Controls.Add(Me.c_3)
        Me.TabPage2.Controls.Add(Me.c_4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(435, 472)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Tarjeta Configuracion"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(23, 422)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(387, 26)
        Me.Label59.TabIndex = 320
        Me.Label59.Text = "Despues de hacer clic en 'Establecer' hacer clic en 'Start' para iniciar el proce" & _
            "so." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Antes de realizar otra operacion distinta hacer clic en" & _
            " 'Stop'."
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(274, 422)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(65, 13)
        Me.Label34.TabIndex = 313
        Me.Label34.Text = "CRC Control"
        Me.Label34.Visible = False
        '
        'c_14
        '
        Me.c_14.AutoSize = True
        Me.c_14.ForeColor = System.Drawing.Color.DimGray
        Me.c_14.Location = New System.Drawing.Point(411, 421)
        Me.c_14.Name = "c_14"
        Me.c_14.Size = New System.Drawing.Size(19, 13)
        Me.c_14.TabIndex = 312
        Me.c_14.Text = "00"
        Me.c_14.Visible = False
        '
        'c_13
        '
        Me.c_13.Location = New System.Drawing.Point(151, 336)
        Me.c_13.MaxLength = 4
        Me.c_13.Name = "c_13"
        Me.c_13.Size = New System.Drawing.Size(38, 20)
        Me.c_13.TabIndex = 309
        Me.c_13.Text = "0000"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(195, 339)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(184, 13)
        Me.Label32.TabIndex = 311
        Me.Label32.Text = "Valores posibles de ""0000"" a ""9999""."
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(14, 337)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(131, 32)
        Me.Label33.TabIndex = 310
        Me.Label33.Text = "Cantidad a decrementar en aplicaciones de saldo."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(195, 307)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(178, 26)
        Me.Label30.TabIndex = 308
        Me.Label30.Text = """00"" = No se envía trama." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de ""01"" a ""32"" = Longitud de" & _
            " trama."
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(14, 304)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(140, 29)
        Me.Label31.TabIndex = 307
        Me.Label31.Text = "Longitud de la trama a enviar por el puerto serie, para activar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "un relé externo."
        '
        'c_12
        '
        Me.c_12.Location = New System.Drawing.Point(151, 304)
        Me.c_12.MaxLength = 2
        Me.c_12.Name = "c_12"
        Me.c_12.Size = New System.Drawing.Size(26, 20)
        Me.c_12.TabIndex = 306
        Me.c_12.Text = "00"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(195, 275)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(187, 26)
        Me.Label24.TabIndex = 305
        Me.Label24.Text = "Valores posibles de ""01"" a ""99""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Valor recomendado: 10 (10 se" & _
            "gundos)"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(14, 272)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(131, 29)
        Me.Label26.TabIndex = 304
        Me.Label26.Text = "Tiempo entre escaneos de tarjeta, en segundos."
        '
        'c_11
        '
        Me.c_11.Location = New System.Drawing.Point(151, 272)
        Me.c_11.MaxLength = 2
        Me.c_11.Name = "c_11"
        Me.c_11.Size = New System.Drawing.Size(26, 20)
        Me.c_11.TabIndex = 303
        Me.c_11.Text = "10"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(195, 248)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(172, 13)
        Me.Label25.TabIndex = 302
        Me.Label25.Text = "Valores posibles de ""000"" a ""255""."
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(14, 245)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(86, 13)
        Me.Label27.TabIndex = 301
        Me.Label27.Text = "Numero de nodo"
        '
        'c_10
        '
        Me.c_10.Location = New System.Drawing.Point(151, 245)
        Me.c_10.MaxLength = 3
        Me.c_10.Name = "c_10"
        Me.c_10.Size = New System.Drawing.Size(26, 20)
        Me.c_10.TabIndex = 300
        Me.c_10.Text = "001"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(14, 212)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(135, 28)
        Me.Label16.TabIndex = 298
        Me.Label16.Text = "Indica como es introducido el número de nodo"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(195, 214)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(221, 26)
        Me.Label20.TabIndex = 299
        Me.Label20.Text = """0"" = El nº de nodo esta en el sig. campo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """1"" = El nº de nod" & _
            "o se introduce con tarjetas."
        '
        'c_9
        '
        Me.c_9.Location = New System.Drawing.Point(151, 211)
        Me.c_9.MaxLength = 1
        Me.c_9.Name = "c_9"
        Me.c_9.Size = New System.Drawing.Size(16, 20)
        Me.c_9.TabIndex = 297
        Me.c_9.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(195, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 26)
        Me.Label8.TabIndex = 296
        Me.Label8.Text = """000"" = Lista blanca" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """001"" = Lista negra"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(14, 143)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 27)
        Me.Label10.TabIndex = 294
        Me.Label10.Text = "Permite borrar la lista de usuarios del terminal."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(195, 145)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(205, 26)
        Me.Label29.TabIndex = 295
        Me.Label29.Text = """0"" = No borra la lista" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """1"" = Borra la lista de usuarios del " & _
            "terminal"
        '
        'c_7
        '
        Me.c_7.Location = New System.Drawing.Point(151, 142)
        Me.c_7.MaxLength = 1
        Me.c_7.Name = "c_7"
        Me.c_7.Size = New System.Drawing.Size(16, 20)
        Me.c_7.TabIndex = 293
        Me.c_7.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(14, 117)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 13)
        Me.Label23.TabIndex = 291
        Me.Label23.Text = "Temporizacion relé"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(195, 120)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(175, 13)
        Me.Label28.TabIndex = 292
        Me.Label28.Text = "Valores posibles: de ""000"" a ""254""."
        '
        'c_6
        '
        Me.c_6.Location = New System.Drawing.Point(151, 117)
        Me.c_6.MaxLength = 3
        Me.c_6.Name = "c_6"
        Me.c_6.Size = New System.Drawing.Size(26, 20)
        Me.c_6.TabIndex = 290
        Me.c_6.Text = "001"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(274, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 13)
        Me.Label14.TabIndex = 287
        Me.Label14.Text = "Checksum Control"
        Me.Label14.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 13)
        Me.Label15.TabIndex = 274
        Me.Label15.Text = "Unidades temporizacion"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(195, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(147, 65)
        Me.Label17.TabIndex = 285
        Me.Label17.Text = """0"" = centésimas de segundo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """1"" = décimas de segundo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """2" & _
            """ = segundos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """3"" = 10 segundos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """4"" = minutos"
        '
        'c_2
        '
        Me.c_2.Location = New System.Drawing.Point(151, 25)
        Me.c_2.MaxLength = 4
        Me.c_2.Name = "c_2"
        Me.c_2.Size = New System.Drawing.Size(38, 20)
        Me.c_2.TabIndex = 269
        Me.c_2.Text = "0000"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(211, 28)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(131, 13)
        Me.Label18.TabIndex = 284
        Me.Label18.Text = " 4 digitos del 0000 al 9999"
        '
        'c_5
        '
        Me.c_5.Location = New System.Drawing.Point(151, 47)
        Me.c_5.MaxLength = 1
        Me.c_5.Name = "c_5"
        Me.c_5.Size = New System.Drawing.Size(16, 20)
        Me.c_5.TabIndex = 270
        Me.c_5.Text = "1"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Gainsboro
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(149, 372)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(141, 23)
        Me.Button4.TabIndex = 283
        Me.Button4.Text = "Establecer"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(14, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 13)
        Me.Label19.TabIndex = 271
        Me.Label19.Text = "Tipo"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(14, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 13)
        Me.Label21.TabIndex = 272
        Me.Label21.Text = "Cod. Instalacion"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 181)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(68, 13)
        Me.Label22.TabIndex = 281
        Me.Label22.Text = "Tipo de Lista"
        '
        'c_1
        '
        Me.c_1.AutoSize = True
        Me.c_1.ForeColor = System.Drawing.Color.DimGray
        Me.c_1.Location = New System.Drawing.Point(151, 7)
        Me.c_1.Name = "c_1"
        Me.c_1.Size = New System.Drawing.Size(19, 13)
        Me.c_1.TabIndex = 273
        Me.c_1.Text = "52"
        '
        'c_8
        '
        Me.c_8.Location = New System.Drawing.Point(151, 181)
        Me.c_8.MaxLength = 3
        Me.c_8.Name = "c_8"
        Me.c_8.Size = New System.Drawing.Size(26, 20)
        Me.c_8.TabIndex = 280
        Me.c_8.Text = "001"
        '
        'c_3
        '
        Me.c_3.AutoSize = True
        Me.c_3.ForeColor = System.Drawing.Color.DimGray
        Me.c_3.Location = New System.Drawing.Point(411, 57)
        Me.c_3.Name = "c_3"
        Me.c_3.Size = New System.Drawing.Size(25, 13)
        Me.c_3.TabIndex = 275
        Me.c_3.Text = "020"
        Me.c_3.Visible = False
        '
        'c_4
        '
        Me.c_4.AutoSize = True
        Me.c_4.ForeColor = System.Drawing.Color.DimGray
        Me.c_4.Location = New System.Drawing.Point(411, 76)
        Me.c_4.Name = "c_4"
        Me.c_4.Size = New System.Drawing.Size(14, 13)
        Me.c_4.TabIndex = 276
        Me.c_4.Text = "C"
        Me.c_4.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(235, 201)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 268
        Me.Label6.Text = "CRC Control"
        Me.Label6.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(235, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 266
        Me.Label3.Text = "Checksum Control"
        Me.Label3.Visible = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.Color.DimGray
        Me.Label62.Location = New System.Drawing.Point(235, 160)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(79, 13)
        Me.Label62.TabIndex = 270
        Me.Label62.Text = "Digitos internos"
        Me.Label62.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(39, 384)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(357, 65)
        Me.Label42.TabIndex = 286
        Me.Label42.Text = "1º Introducir el codigo de la instalacion." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2º Hacer clic en 'Listo'" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "3º Hacer clic en 'Start'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Luego ir pasando las tarjetas por el lector hasta que la luz se ponga verde."
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Gainsboro
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(153, 230)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120, 55)
        Me.Button6.TabIndex = 285
        Me.Button6.Text = "Listo"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.DimGray
        Me.Label61.Location = New System.Drawing.Point(235, 66)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(79, 13)
        Me.Label61.TabIndex = 269
        Me.Label61.Text = "Digitos internos"
        Me.Label61.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.Label54)
        Me.TabPage1.Controls.Add(Me.cFrame_01)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(435, 472)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tarjeta Maestra"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Button12)
        Me.GroupBox11.Location = New System.Drawing.Point(10, 303)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(418, 75)
        Me.GroupBox11.TabIndex = 321
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Codificacion de tarjetas virgenes"
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Gainsboro
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Location = New System.Drawing.Point(81, 29)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(247, 31)
        Me.Button12.TabIndex = 289
        Me.Button12.Text = " Inicializar y Codificar Tarjetas Virgenes"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label62)
        Me.GroupBox9.Controls.Add(Me.Label61)
        Me.GroupBox9.Controls.Add(Me.Label6)
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Controls.Add(Me.Label4)
        Me.GroupBox9.Controls.Add(Me.Label13)
        Me.GroupBox9.Controls.Add(Me.Label12)
        Me.GroupBox9.Controls.Add(Me.a_2)
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Controls.Add(Me.a_5)
        Me.GroupBox9.Controls.Add(Me.Button3)
        Me.GroupBox9.Controls.Add(Me.Label1)
        Me.GroupBox9.Controls.Add(Me.a_9)
        Me.GroupBox9.Controls.Add(Me.Label2)
        Me.GroupBox9.Controls.Add(Me.Label9)
        Me.GroupBox9.Controls.Add(Me.a_1)
        Me.GroupBox9.Controls.Add(Me.a_8)
        Me.GroupBox9.Controls.Add(Me.a_3)
        Me.GroupBox9.Controls.Add(Me.a_7)
        Me.GroupBox9.Controls.Add(Me.a_4)
        Me.GroupBox9.Controls.Add(Me.Label7)
        Me.GroupBox9.Controls.Add(Me.a_6)
        Me.GroupBox9.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(418, 161)
        Me.GroupBox9.TabIndex = 320
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Grabacion de Tarjeta Maestra"
        Me.GroupBox9.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 13)
        Me.Label4.TabIndex = 253
        Me.Label4.Text = "Nuevo Codigo Instalacion"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(255, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 265
        Me.Label13.Text = "12 digitos"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(235, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(131, 13)
        Me.Label12.TabIndex = 264
        Me.Label12.Text = " 4 digitos del 0000 al 9999"
        '
        'a_2
        '
        Me.a_2.Location = New System.Drawing.Point(166, 21)
        Me.a_2.MaxLength = 4
        Me.a_2.Name = "a_2"
        Me.a_2.Size = New System.Drawing.Size(38, 20)
        Me.a_2.TabIndex = 245
        Me.a_2.Text = "0000"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(235, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(131, 13)
        Me.Label11.TabIndex = 263
        Me.Label11.Text = " 4 digitos del 0000 al 9999"
        '
        'a_5
        '
        Me.a_5.Location = New System.Drawing.Point(166, 46)
        Me.a_5.MaxLength = 4
        Me.a_5.Name = "a_5"
        Me.a_5.Size = New System.Drawing.Size(38, 20)
        Me.a_5.TabIndex = 246
        Me.a_5.Text = "0000"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(129, 126)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(151, 23)
        Me.Button3.TabIndex = 262
        Me.Button3.Text = "Establecer"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(235, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 249
        Me.Label1.Text = "Tipo"
        Me.Label1.Visible = False
        '
        'a_9
        '
        Me.a_9.AutoSize = True
        Me.a_9.ForeColor = System.Drawing.Color.DimGray
        Me.a_9.Location = New System.Drawing.Point(387, 200)
        Me.a_9.Name = "a_9"
        Me.a_9.Size = New System.Drawing.Size(19, 13)
        Me.a_9.TabIndex = 261
        Me.a_9.Text = "00"
        Me.a_9.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 251
        Me.Label2.Text = "Cod. Instalacion"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(14, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 260
        Me.Label9.Text = "Bloque"
        '
        'a_1
        '
        Me.a_1.AutoSize = True
        Me.a_1.ForeColor = System.Drawing.Color.DimGray
        Me.a_1.Location = New System.Drawing.Point(387, 21)
        Me.a_1.Name = "a_1"
        Me.a_1.Size = New System.Drawing.Size(19, 13)
        Me.a_1.TabIndex = 252
        Me.a_1.Text = "69"
        Me.a_1.Visible = False
        '
        'a_8
        '
        Me.a_8.ForeColor = System.Drawing.Color.DimGray
        Me.a_8.Location = New System.Drawing.Point(166, 93)
        Me.a_8.MaxLength = 2
        Me.a_8.Name = "a_8"
        Me.a_8.Size = New System.Drawing.Size(22, 20)
        Me.a_8.TabIndex = 259
        Me.a_8.Text = "01"
        '
        'a_3
        '
        Me.a_3.AutoSize = True
        Me.a_3.ForeColor = System.Drawing.Color.DimGray
        Me.a_3.Location = New System.Drawing.Point(387, 66)
        Me.a_3.Name = "a_3"
        Me.a_3.Size = New System.Drawing.Size(25, 13)
        Me.a_3.TabIndex = 254
        Me.a_3.Text = "020"
        Me.a_3.Visible = False
        '
        'a_7
        '
        Me.a_7.AutoSize = True
        Me.a_7.ForeColor = System.Drawing.Color.DimGray
        Me.a_7.Location = New System.Drawing.Point(387, 160)
        Me.a_7.Name = "a_7"
        Me.a_7.Size = New System.Drawing.Size(19, 13)
        Me.a_7.TabIndex = 258
        Me.a_7.Text = "00"
        Me.a_7.Visible = False
        '
        'a_4
        '
        Me.a_4.AutoSize = True
        Me.a_4.ForeColor = System.Drawing.Color.DimGray
        Me.a_4.Location = New System.Drawing.Point(387, 90)
        Me.a_4.Name = "a_4"
        Me.a_4.Size = New System.Drawing.Size(14, 13)
        Me.a_4.TabIndex = 255
        Me.a_4.Text = "C"
        Me.a_4.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(14, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(129, 13)
        Me.Label7.TabIndex = 257
        Me.Label7.Text = "Nueva Clave datos mifare"
        '
        'a_6
        '
        Me.a_6.ForeColor = System.Drawing.Color.DimGray
        Me.a_6.Location = New System.Drawing.Point(166, 72)
        Me.a_6.Name = "a_6"
        Me.a_6.Size = New System.Drawing.Size(81, 20)
        Me.a_6.TabIndex = 256
        Me.a_6.Text = "FFFFFFFFFFFF"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(6, 416)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(423, 53)
        Me.Label54.TabIndex = 319
        Me.Label54.Text = "Despues de hacer clic en 'Establecer' ó 'Inicializar ...' hacer clic en 'Start' p" & _
            "ara iniciar el proceso." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Antes de realizar otra operacion d" & _
            "istinta hacer clic en 'Stop'."
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cFrame_01
        '
        Me.cFrame_01.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_01.Controls.Add(Me.Label52)
        Me.cFrame_01.Controls.Add(Me.cSelPosKey)
        Me.cFrame_01.Controls.Add(Me.cWriteKey)
        Me.cFrame_01.Controls.Add(Me.eValKey)
        Me.cFrame_01.Controls.Add(Me.cLabel_13)
        Me.cFrame_01.Controls.Add(Me.cLabel_14)
        Me.cFrame_01.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cFrame_01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_01.Location = New System.Drawing.Point(10, 186)
        Me.cFrame_01.Name = "cFrame_01"
        Me.cFrame_01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_01.Size = New System.Drawing.Size(418, 93)
        Me.cFrame_01.TabIndex = 3
        Me.cFrame_01.TabStop = False
        Me.cFrame_01.Text = "Escritura de keys"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.DimGray
        Me.Label52.Location = New System.Drawing.Point(33, 67)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(94, 13)
        Me.Label52.TabIndex = 58
        Me.Label52.Text = "Posicion 0 siempre"
        '
        'cSelPosKey
        '
        Me.cSelPosKey.BackColor = System.Drawing.SystemColors.Window
        Me.cSelPosKey.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelPosKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelPosKey.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelPosKey.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cSelPosKey.Location = New System.Drawing.Point(33, 43)
        Me.cSelPosKey.Name = "cSelPosKey"
        Me.cSelPosKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelPosKey.Size = New System.Drawing.Size(64, 21)
        Me.cSelPosKey.TabIndex = 57
        '
        'cWriteKey
        '
        Me.cWriteKey.BackColor = System.Drawing.Color.Gainsboro
        Me.cWriteKey.Cursor = System.Windows.Forms.Cursors.Default
        Me.cWriteKey.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
