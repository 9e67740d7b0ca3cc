Partial Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'txtKSPAddr
        '
        Me.txtKSPAddr.Size = New System.Drawing.Size(104, 20)
        Me.txtKSPAddr.TabIndex = 1
        Me.txtKSPAddr.Text = "192.168.123.255"
        Me.txtKSPAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cLabel_07
        '
        Me.cLabel_07.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_07.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_07.Location = New System.Drawing.Point(95, 65)
        Me.cLabel_07.Name = "cLabel_07"
        Me.cLabel_07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_07.Size = New System.Drawing.Size(66, 18)
        Me.cLabel_07.TabIndex = 211
        Me.cLabel_07.Text = "NodeId :"
        Me.cLabel_07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cLabel_06
        '
        Me.cLabel_06.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_06.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_06.Location = New System.Drawing.Point(11, 65)
        Me.cLabel_06.Name = "cLabel_06"
        Me.cLabel_06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_06.Size = New System.Drawing.Size(51, 17)
        Me.cLabel_06.TabIndex = 210
        Me.cLabel_06.Text = "AppId :"
        Me.cLabel_06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cLabel_04
        '
        Me.cLabel_04.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_04.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_04.Location = New System.Drawing.Point(3, 14)
        Me.cLabel_04.Name = "cLabel_04"
        Me.cLabel_04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_04.Size = New System.Drawing.Size(82, 18)
        Me.cLabel_04.TabIndex = 214
        Me.cLabel_04.Text = "IP Broadcast :"
        Me.cLabel_04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cLabel_05
        '
        Me.cLabel_05.Location = New System.Drawing.Point(42, 42)
        Me.cLabel_05.Name = "cLabel_05"
        Me.cLabel_05.Size = New System.Drawing.Size(100, 13)
        Me.cLabel_05.TabIndex = 215
        Me.cLabel_05.Text = "Puerto comunicación:"
        Me.cLabel_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtUDPAddr
        '
        Me.txtUDPAddr.AcceptsReturn = True
        Me.txtUDPAddr.BackColor = System.Drawing.SystemColors.Window
        Me.txtUDPAddr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUDPAddr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUDPAddr.Location = New System.Drawing.Point(39, 44)
        Me.txtUDPAddr.MaxLength = 15
        Me.txtUDPAddr.Name = "txtUDPAddr"
        Me.txtUDPAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUDPAddr.Size = New System.Drawing.Size(113, 20)
        Me.txtUDPAddr.TabIndex = 1
        Me.txtUDPAddr.Text = "192.168.123.10"
        Me.txtUDPAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdOpenUDP
        '
        Me.cmdOpenUDP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenUDP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenUDP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenUDP.Location = New System.Drawing.Point(199, 13)
        Me.cmdOpenUDP.Name = "cmdOpenUDP"
        Me.cmdOpenUDP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenUDP.Size = New System.Drawing.Size(111, 40)
        Me.cmdOpenUDP.TabIndex = 2
        Me.cmdOpenUDP.Text = "Abrir UDP"
        Me.cmdOpenUDP.UseVisualStyleBackColor = False
        '
        'cInfoUDP
        '
        Me.cInfoUDP.AutoSize = True
        Me.cInfoUDP.Location = New System.Drawing.Point(8, 93)
        Me.cInfoUDP.Name = "cInfoUDP"
        Me.cInfoUDP.Size = New System.Drawing.Size(48, 13)
        Me.cInfoUDP.TabIndex = 19
        Me.cInfoUDP.Text = "InfoUDP"
        '
        'cLabel_03
        '
        Me.cLabel_03.Location = New System.Drawing.Point(11, 24)
        Me.cLabel_03.Name = "cLabel_03"
        Me.cLabel_03.Size = New System.Drawing.Size(155, 16)
        Me.cLabel_03.TabIndex = 18
        Me.cLabel_03.Text = "Dirección IP del terminal :"
        '
        'pUDP
        '
        Me.pUDP.BackColor = System.Drawing.SystemColors.Control
        Me.pUDP.Controls.Add(Me.cInfoUDP)
        Me.pUDP.Controls.Add(Me.cLabel_03)
        Me.pUDP.Controls.Add(Me.cmdCloseUDP)
        Me.pUDP.Controls.Add(Me.txtUDPAddr)
        Me.pUDP.Controls.Add(Me.cmdOpenUDP)
        Me.pUDP.Location = New System.Drawing.Point(4, 22)
        Me.pUDP.Name = "pUDP"
        Me.pUDP.Padding = New System.Windows.Forms.Padding(3)
        Me.pUDP.Size = New System.Drawing.Size(335, 129)
        Me.pUDP.TabIndex = 2
        Me.pUDP.Text = "UDP"
        '
        'cmdCloseUDP
        '
        Me.cmdCloseUDP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCloseUDP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCloseUDP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCloseUDP.Location = New System.Drawing.Point(199, 59)
        Me.cmdCloseUDP.Name = "cmdCloseUDP"
        Me.cmdCloseUDP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCloseUDP.Size = New System.Drawing.Size(111, 40)
        Me.cmdCloseUDP.TabIndex = 3
        Me.cmdCloseUDP.Text = "Encerrar UDP"
        Me.cmdCloseUDP.UseVisualStyleBackColor = False
        '
        'cInfoTCP
        '
        Me.cInfoTCP.AutoSize = True
        Me.cInfoTCP.Location = New System.Drawing.Point(8, 93)
        Me.cInfoTCP.Name = "cInfoTCP"
        Me.cInfoTCP.Size = New System.Drawing.Size(46, 13)
        Me.cInfoTCP.TabIndex = 20
        Me.cInfoTCP.Text = "InfoTCP"
        '
        'cFrame_02
        '
        Me.cFrame_02.BackColor = System.Drawing.SystemColors.Control
        Me.cFrame_02.Controls.Add(Me.cmdConfig)
        Me.cFrame_02.Controls.Add(Me.cmdTestLink)
        Me.cFrame_02.Controls.Add(Me.cmdHotReset)
        Me.cFrame_02.Controls.Add(Me.cmdGetFrwVersion)
        Me.cFrame_02.Controls.Add(Me.cmdActivate0)
        Me.cFrame_02.Controls.Add(Me.cmdActivate1)
        Me.cFrame_02.Controls.Add(Me.cmdActivate2)
        Me.cFrame_02.Controls.Add(Me.cmdActivate3)
        Me.cFrame_02.Controls.Add(Me.cmdActivateRele)
        Me.cFrame_02.Controls.Add(Me.cmdTxDigitalInput)
        Me.cFrame_02.Controls.Add(Me.chkCompletVersion)
        Me.cFrame_02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cFrame_02.Location = New System.Drawing.Point(23, 28)
        Me.cFrame_02.Name = "cFrame_02"
        Me.cFrame_02.Padding = New System.Windows.Forms.Padding(0)
        Me.cFrame_02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cFrame_02.Size = New System.Drawing.Size(271, 227)
        Me.cFrame_02.TabIndex = 224
        Me.cFrame_02.TabStop = False
        Me.cFrame_02.Text = "Comandos"
        '
        'cmdActivate1
        '
        Me.cmdActivate1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivate1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivate1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivate1.Location = New System.Drawing.Point(142, 56)
        Me.cmdActivate1.Name = "cmdActivate1"
        Me.cmdActivate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivate1.Size = New System.Drawing.Size(111, 25)
        Me.cmdActivate1.TabIndex = 194
        Me.cmdActivate1.Text = "Led rojo"
        Me.cmdActivate1.UseVisualStyleBackColor = False
        '
        'cmdActivate2
        '
        Me.cmdActivate2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivate2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivate2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivate2.Location = New System.Drawing.Point(142, 88)
        Me.cmdActivate2.Name = "cmdActivate2"
        Me.cmdActivate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivate2.Size = New System.Drawing.Size(111, 25)
        Me.cmdActivate2.TabIndex = 193
        Me.cmdActivate2.Text = "Buzzer ext."
        Me.cmdActivate2.UseVisualStyleBackColor = False
        '
        'cmdActivate3
        '
        Me.cmdActivate3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivate3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivate3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivate3.Location = New System.Drawing.Point(142, 120)
        Me.cmdActivate3.Name = "cmdActivate3"
        Me.cmdActivate3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivate3.Size = New System.Drawing.Size(111, 25)
        Me.cmdActivate3.TabIndex = 192
        Me.cmdActivate3.Text = "Buzzer int."
        Me.cmdActivate3.UseVisualStyleBackColor = False
        '
        'cmdActivateRele
        '
        Me.cmdActivateRele.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActivateRele.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActivateRele.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActivateRele.Location = New System.Drawing.Point(142, 152)
        Me.cmdActivateRele.Name = "cmdActivateRele"
        Me.cmdActivateRele.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActivateRele.Size = New System.Drawing.Size(111, 25)
        Me.cmdActivateRele.TabIndex = 191
        Me.cmdActivateRele.Text = "Relé"
        Me.cmdActivateRele.UseVisualStyleBackColor = False
        '
        'cmdTxDigitalInput
        '
        Me.cmdTxDigitalInput.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTxDigitalInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTxDigitalInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTxDigitalInput.Location = New System.Drawing.Point(17, 152)
        Me.cmdTxDigitalInput.Name = "cmdTxDigitalInput"
        Me.cmdTxDigitalInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTxDigitalInput.Size = New System.Drawing.Size(111, 25)
        Me.cmdTxDigitalInput.TabIndex = 190
        Me.cmdTxDigitalInput.Text = "Tx Digital Input"
        Me.cmdTxDigitalInput.UseVisualStyleBackColor = False
        '
        'chkCompletVersion
        '
        Me.chkCompletVersion.BackColor = System.Drawing.SystemColors.Control
        Me.chkCompletVersion.Checked = True
        Me.chkCompletVersion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCompletVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCompletVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompletVersion.Location = New System.Drawing.Point(17, 119)
        Me.chkCompletVersion.Name = "chkCompletVersion"
        Me.chkCompletVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCompletVersion.Size = New System.Drawing.Size(113, 32)
        Me.chkCompletVersion.TabIndex = 187
        Me.chkCompletVersion.Text = "FWVer. completo"
        Me.chkCompletVersion.UseVisualStyleBackColor = False
        '
        'chkHalt01
        '
        Me.chkHalt01.BackColor = System.Drawing.SystemColors.Control
        Me.chkHalt01.Checked = True
        Me.chkHalt01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHalt01.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHalt01.Enabled = False
        Me.chkHalt01.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHalt01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHalt01.Location = New System.Drawing.Point(13, 314)
        Me.chkHalt01.Name = "chkHalt01"
        Me.chkHalt01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHalt01.Size = New System.Drawing.Size(77, 17)
        Me.chkHalt01.TabIndex = 36
        Me.chkHalt01.Text = "Halt"
        Me.chkHalt01.UseVisualStyleBackColor = False
        '
        'pBlock
        '
        Me.pBlock.Controls.Add(Me.chkHalt01)
        Me.pBlock.Controls.Add(Me.GroupBox3)
        Me.pBlock.Controls.Add(Me.chkSelect01)
        Me.pBlock.Controls.Add(Me.GroupBox5)
        Me.pBlock.Controls.Add(Me.GroupBox4)
        Me.pBlock.Controls.Add(Me.GroupBox2)
        Me.pBlock.Location = New System.Drawing.Point(4, 25)
        Me.pBlock.Name = "pBlock"
        Me.pBlock.Size = New System.Drawing.Size(309, 336)
        Me.pBlock.TabIndex = 2
        Me.pBlock.Text = "Block"
        Me.pBlock.UseVisualStyleBackColor = True
        '
        'chkSelect01
        '
        Me.chkSelect01.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelect01.Checked = True
        Me.chkSelect01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelect01.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSelect01.Enabled = False
        Me.chkSelect01.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelect01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelect01.Location = New System.Drawing.Point(13, 5)
        Me.chkSelect01.Name = "chkSelect01"
        Me.chkSelect01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSelect01.Size = New System.Drawing.Size(77, 17)
        Me.chkSelect01.TabIndex = 29
        Me.chkSelect01.Text = "Select"
        Me.chkSelect01.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Controls.Add(Me.cSelRBlock01)
        Me.GroupBox5.Controls.Add(Me.chkReadBlock01)
        Me.GroupBox5.Controls.Add(Me.cLabel_18)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox5.Location = New System.Drawing.Point(5, 105)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox5.Size = New System.Drawing.Size(301, 49)
        Me.GroupBox5.TabIndex = 31
        Me.GroupBox5.TabStop = False
        '
        'cSelRBlock01
        '
        Me.cSelRBlock01.BackColor = System.Drawing.SystemColors.Window
        Me.cSelRBlock01.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelRBlock01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelRBlock01.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelRBlock01.Items.AddRange(New Object() {"Block 0", "Block 1", "Block 2", "Block 3"})
        Me.cSelRBlock01.Location = New System.Drawing.Point(192, 20)
        Me.cSelRBlock01.Name = "cSelRBlock01"
        Me.cSelRBlock01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelRBlock01.Size = New System.Drawing.Size(92, 21)
        Me.cSelRBlock01.TabIndex = 43
        '
        'chkReadBlock01
        '
        Me.chkReadBlock01.BackColor = System.Drawing.SystemColors.Control
        Me.chkReadBlock01.Checked = True
        Me.chkReadBlock01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReadBlock01.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkReadBlock01.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReadBlock01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReadBlock01.Location = New System.Drawing.Point(8, 0)
        Me.chkReadBlock01.Name = "chkReadBlock01"
        Me.chkReadBlock01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkReadBlock01.Size = New System.Drawing.Size(97, 17)
        Me.chkReadBlock01.TabIndex = 10
        Me.chkReadBlock01.Text = "ReadBlock"
        Me.chkReadBlock01.UseVisualStyleBackColor = False
        '
        'cLabel_18
        '
        Me.cLabel_18.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_18.Location = New System.Drawing.Point(13, 24)
        Me.cLabel_18.Name = "cLabel_18"
        Me.cLabel_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_18.Size = New System.Drawing.Size(161, 17)
        Me.cLabel_18.TabIndex = 42
        Me.cLabel_18.Text = "Bloque donde realizar la lectura:"
        Me.cLabel_18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.cSelWBlock)
        Me.GroupBox4.Controls.Add(Me.chkWriteReadBlock)
        Me.GroupBox4.Controls.Add(Me.chkWriteBlock)
        Me.GroupBox4.Controls.Add(Me.cLabel_19)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox4.Location = New System.Drawing.Point(5, 160)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox4.Size = New System.Drawing.Size(301, 76)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        '
        'cSelWBlock
        '
        Me.cSelWBlock.BackColor = System.Drawing.SystemColors.Window
        Me.cSelWBlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelWBlock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelWBlock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelWBlock.Items.AddRange(New Object() {"Block 0", "Block 1", "Block 2", "Block 3"})
        Me.cSelWBlock.Location = New System.Drawing.Point(192, 21)
        Me.cSelWBlock.Name = "cSelWBlock"
        Me.cSelWBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelWBlock.Size = New System.Drawing.Size(92, 21)
        Me.cSelWBlock.TabIndex = 50
        '
        'chkWriteReadBlock
        '
        Me.chkWriteReadBlock.BackColor = System.Drawing.SystemColors.Control
        Me.chkWriteReadBlock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWriteReadBlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWriteReadBlock.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWriteReadBlock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWriteReadBlock.Location = New System.Drawing.Point(162, -2)
        Me.chkWriteReadBlock.Name = "chkWriteReadBlock"
        Me.chkWriteReadBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWriteReadBlock.Size = New System.Drawing.Size(129, 19)
        Me.chkWriteReadBlock.TabIndex = 13
        Me.chkWriteReadBlock.Text = "Write-ReadBlock"
        Me.chkWriteReadBlock.UseVisualStyleBackColor = False
        '
        'chkWriteBlock
        '
        Me.chkWriteBlock.BackColor = System.Drawing.SystemColors.Control
        Me.chkWriteBlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWriteBlock.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWriteBlock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWriteBlock.Location = New System.Drawing.Point(8, 0)
        Me.chkWriteBlock.Name = "chkWriteBlock"
        Me.chkWriteBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWriteBlock.Size = New System.Drawing.Size(97, 17)
        Me.chkWriteBlock.TabIndex = 12
        Me.chkWriteBlock.Text = "WriteBlock"
        Me.chkWriteBlock.UseVisualStyleBackColor = False
        '
        'cLabel_19
        '
        Me.cLabel_19.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_19.Location = New System.Drawing.Point(13, 24)
        Me.cLabel_19.Name = "cLabel_19"
        Me.cLabel_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_19.Size = New System.Drawing.Size(177, 17)
        Me.cLabel_19.TabIndex = 48
        Me.cLabel_19.Text = "Bloque donde realizar la operación:"
        Me.cLabel_19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.cSelBOBlock)
        Me.GroupBox2.Controls.Add(Me.cSelBDBlock)
        Me.GroupBox2.Controls.Add(Me.chkBackupRead)
        Me.GroupBox2.Controls.Add(Me.chkBackup)
        Me.GroupBox2.Controls.Add(Me.cLabel_22)
        Me.GroupBox2.Controls.Add(Me.cLabel_21)
        Me.GroupBox2.Controls.Add(Me.cLabel_23)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(5, 242)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(301, 66)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        '
        'cSelBOBlock
        '
        Me.cSelBOBlock.BackColor = System.Drawing.SystemColors.Window
        Me.cSelBOBlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelBOBlock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelBOBlock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelBOBlock.Items.AddRange(New Object() {"Block 0", "Block 1", "Block 2", "Block 3"})
        Me.cSelBOBlock.Location = New System.Drawing.Point(14, 36)
        Me.cSelBOBlock.Name = "cSelBOBlock"
        Me.cSelBOBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelBOBlock.Size = New System.Drawing.Size(92, 21)
        Me.cSelBOBlock.TabIndex = 65
        '
        'cSelBDBlock
        '
        Me.cSelBDBlock.BackColor = System.Drawing.SystemColors.Window
        Me.cSelBDBlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelBDBlock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelBDBlock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelBDBlock.Items.AddRange(New Object() {"Block 0", "Block 1", "Block 2", "Block 3"})
        Me.cSelBDBlock.Location = New System.Drawing.Point(192, 36)
        Me.cSelBDBlock.Name = "cSelBDBlock"
        Me.cSelBDBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelBDBlock.Size = New System.Drawing.Size(92, 21)
        Me.cSelBDBlock.TabIndex = 66
        '
        'chkBackupRead
        '
        Me.chkBackupRead.BackColor = System.Drawing.SystemColors.Control
        Me.chkBackupRead.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBackupRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBackupRead.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBackupRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBackupRead.Location = New System.Drawing.Point(178, 0)
        Me.chkBackupRead.Name = "chkBackupRead"
        Me.chkBackupRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBackupRead.Size = New System.Drawing.Size(113, 18)
        Me.chkBackupRead.TabIndex = 17
        Me.chkBackupRead.Text = "Backup-Read"
        Me.chkBackupRead.UseVisualStyleBackColor = False
        '
        'chkBackup
        '
        Me.chkBackup.BackColor = System.Drawing.SystemColors.Control
        Me.chkBackup.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBackup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBackup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBackup.Location = New System.Drawing.Point(8, 0)
        Me.chkBackup.Name = "chkBackup"
        Me.chkBackup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBackup.Size = New System.Drawing.Size(81, 17)
        Me.chkBackup.TabIndex = 16
        Me.chkBackup.Text = "Backup"
        Me.chkBackup.UseVisualStyleBackColor = False
        '
        'cLabel_22
        '
        Me.cLabel_22.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_22.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cLabel_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_22.Location = New System.Drawing.Point(117, 21)
        Me.cLabel_22.Name = "cLabel_22"
        Me.cLabel_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_22.Size = New System.Drawing.Size(75, 32)
        Me.cLabel_22.TabIndex = 75
        Me.cLabel_22.Text = ">>>"
        Me.cLabel_22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cLabel_21
        '
        Me.cLabel_21.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cLabel_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_21.Location = New System.Drawing.Point(14, 19)
        Me.cLabel_21.Name = "cLabel_21"
        Me.cLabel_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_21.Size = New System.Drawing.Size(92, 17)
        Me.cLabel_21.TabIndex = 63
        Me.cLabel_21.Text = "Origen"
        Me.cLabel_21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cLabel_23
        '
        Me.cLabel_23.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cLabel_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_23.Location = New System.Drawing.Point(192, 19)
        Me.cLabel_23.Name = "cLabel_23"
        Me.cLabel_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_23.Size = New System.Drawing.Size(92, 17)
        Me.cLabel_23.TabIndex = 62
        Me.cLabel_23.Text = "Destino"
        Me.cLabel_23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tabAutoRun
        '
        Me.tabAutoRun.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabAutoRun.Controls.Add(Me.pBlock)
        Me.tabAutoRun.Controls.Add(Me.pSector)
        Me.tabAutoRun.Controls.Add(Me.pValue)
        Me.tabAutoRun.Location = New System.Drawing.Point(0, 3)
        Me.tabAutoRun.Name = "tabAutoRun"
        Me.tabAutoRun.SelectedIndex = 0
        Me.tabAutoRun.Size = New System.Drawing.Size(317, 365)
        Me.tabAutoRun.TabIndex = 246
        '
        'pSector
        '
        Me.pSector.Controls.Add(Me.GroupBox1)
        Me.pSector.Controls.Add(Me.GroupBox6)
        Me.pSector.Controls.Add(Me.Frame9)
        Me.pSector.Controls.Add(Me.chkHalt02)
        Me.pSector.Controls.Add(Me.chkSelect02)
        Me.pSector.Location = New System.Drawing.Point(4, 25)
        Me.pSector.Name = "pSector"
        Me.pSector.Padding = New System.Windows.Forms.Padding(3)
        Me.pSector.Size = New System.Drawing.Size(309, 336)
        Me.pSector.TabIndex = 1
        Me.pSector.Text = "Sector"
        Me.pSector.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.cSelKeyNum02)
        Me.GroupBox1.Controls.Add(Me.cSelKeyType02)
        Me.GroupBox1.Controls.Add(Me.cSelSector02)
        Me.GroupBox1.Controls.Add(Me.chkLogin02)
        Me.GroupBox1.Controls.Add(Me.clabel_24)
        Me.GroupBox1.Controls.Add(Me.clabel_25)
        Me.GroupBox1.Controls.Add(Me.clabel_26)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(5, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(301, 71)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        '
        'cSelKeyNum02
        '
        Me.cSelKeyNum02.BackColor = System.Drawing.SystemColors.Window
        Me.cSelKeyNum02.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelKeyNum02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelKeyNum02.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelKeyNum02.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cSelKeyNum02.Location = New System.Drawing.Point(143, 38)
        Me.cSelKeyNum02.Name = "cSelKeyNum02"
        Me.cSelKeyNum02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelKeyNum02.Size = New System.Drawing.Size(75, 21)
        Me.cSelKeyNum02.TabIndex = 37
        '
        'cSelKeyType02
        '
        Me.cSelKeyType02.BackColor = System.Drawing.SystemColors.Window
        Me.cSelKeyType02.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelKeyType02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelKeyType02.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelKeyType02.Items.AddRange(New Object() {"Key A", "Key B"})
        Me.cSelKeyType02.Location = New System.Drawing.Point(220, 38)
        Me.cSelKeyType02.Name = "cSelKeyType02"
        Me.cSelKeyType02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelKeyType02.Size = New System.Drawing.Size(75, 21)
        Me.cSelKeyType02.TabIndex = 36
        '
        'cSelSector02
        '
        Me.cSelSector02.BackColor = System.Drawing.SystemColors.Window
        Me.cSelSector02.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelSector02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelSector02.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelSector02.Items.AddRange(New Object() {"Sector 0", "Sector 1", "Sector 2", "Sector 3", "Sector 4", "Sector 5", "Sector 6", "Sector 7", "Sector 8", "Sector 9", "Sector 10", "Sector 11", "Sector 12", "Sector 13", "Sector 14", "Sector 15", "Sector 16", "Sector 17", "Sector 18", "Sector 19", "Sector 20", "Sector 21", "Sector 22", "Sector 23", "Sector 24", "Sector 25", "Sector 26", "Sector 27", "Sector 28", "Sector 29", "Sector 30", "Sector 31", "Sector 32", "Sector 33", "Sector 34", "Sector 35", "Sector 36", "Sector 37", "Sector 38", "Sector 39"})
        Me.cSelSector02.Location = New System.Drawing.Point(16, 38)
        Me.cSelSector02.Name = "cSelSector02"
        Me.cSelSector02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelSector02.Size = New System.Drawing.Size(114, 21)
        Me.cSelSector02.TabIndex = 35
        '
        'chkLogin02
        '
        Me.chkLogin02.BackColor = System.Drawing.SystemColors.Control
        Me.chkLogin02.Checked = True
        Me.chkLogin02.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLogin02.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLogin02.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLogin02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLogin02.Location = New System.Drawing.Point(8, -4)
        Me.chkLogin02.Name = "chkLogin02"
        Me.chkLogin02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLogin02.Size = New System.Drawing.Size(73, 25)
        Me.chkLogin02.TabIndex = 5
        Me.chkLogin02.Text = "Login"
        Me.chkLogin02.UseVisualStyleBackColor = False
        '
        'clabel_24
        '
        Me.clabel_24.BackColor = System.Drawing.SystemColors.Control
        Me.clabel_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.clabel_24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clabel_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clabel_24.Location = New System.Drawing.Point(16, 18)
        Me.clabel_24.Name = "clabel_24"
        Me.clabel_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.clabel_24.Size = New System.Drawing.Size(114, 17)
        Me.clabel_24.TabIndex = 34
        Me.clabel_24.Text = "Sector realizar login"
        Me.clabel_24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'clabel_25
        '
        Me.clabel_25.BackColor = System.Drawing.SystemColors.Control
        Me.clabel_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.clabel_25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clabel_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clabel_25.Location = New System.Drawing.Point(146, 18)
        Me.clabel_25.Name = "clabel_25"
        Me.clabel_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.clabel_25.Size = New System.Drawing.Size(54, 17)
        Me.clabel_25.TabIndex = 33
        Me.clabel_25.Text = "Key Num"
        Me.clabel_25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'clabel_26
        '
        Me.clabel_26.BackColor = System.Drawing.SystemColors.Control
        Me.clabel_26.Cursor = System.Windows.Forms.Cursors.Default
        Me.clabel_26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clabel_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clabel_26.Location = New System.Drawing.Point(220, 18)
        Me.clabel_26.Name = "clabel_26"
        Me.clabel_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.clabel_26.Size = New System.Drawing.Size(75, 17)
        Me.clabel_26.TabIndex = 32
        Me.clabel_26.Text = "Key type"
        Me.clabel_26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox6.Controls.Add(Me.chkReadSector)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox6.Location = New System.Drawing.Point(5, 105)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox6.Size = New System.Drawing.Size(301, 49)
        Me.GroupBox6.TabIndex = 44
        Me.GroupBox6.TabStop = False
        '
        'chkReadSector
        '
        Me.chkReadSector.BackColor = System.Drawing.SystemColors.Control
        Me.chkReadSector.Checked = True
        Me.chkReadSector.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReadSector.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkReadSector.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReadSector.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReadSector.Location = New System.Drawing.Point(8, 0)
        Me.chkReadSector.Name = "chkReadSector"
        Me.chkReadSector.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkReadSector.Size = New System.Drawing.Size(97, 17)
        Me.chkReadSector.TabIndex = 10
        Me.chkReadSector.Text = "ReadSector"
        Me.chkReadSector.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.txtWriteSector2)
        Me.Frame9.Controls.Add(Me.clabel_29)
        Me.Frame9.Controls.Add(Me.txtWriteSector1)
        Me.Frame9.Controls.Add(Me.clabel_28)
        Me.Frame9.Controls.Add(Me.txtWriteSector0)
        Me.Frame9.Controls.Add(Me.chkWriteSector)
        Me.Frame9.Controls.Add(Me.cLabel_27)
        Me.Frame9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(5, 160)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(301, 114)
        Me.Frame9.TabIndex = 4
        Me.Frame9.TabStop = False
        '
        'txtWriteSector2
        '
        Me.txtWriteSector2.AcceptsReturn = True
        Me.txtWriteSector2.BackColor = System.Drawing.SystemColors.Window
        Me.txtWriteSector2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWriteSector2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWriteSector2.Location = New System.Drawing.Point(75, 81)
        Me.txtWriteSector2.MaxLength = 32
        Me.txtWriteSector2.Name = "txtWriteSector2"
        Me.txtWriteSector2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWriteSector2.Size = New System.Drawing.Size(209, 21)
        Me.txtWriteSector2.TabIndex = 52
        Me.txtWriteSector2.Text = "000102030405060708090A0B0C0D0E0F"
        Me.txtWriteSector2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'clabel_29
        '
        Me.clabel_29.BackColor = System.Drawing.SystemColors.Control
        Me.clabel_29.Cursor = System.Windows.Forms.Cursors.Default
        Me.clabel_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clabel_29.Location = New System.Drawing.Point(13, 83)
        Me.clabel_29.Name = "clabel_29"
        Me.clabel_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.clabel_29.Size = New System.Drawing.Size(56, 17)
        Me.clabel_29.TabIndex = 53
        Me.clabel_29.Text = "Block-2:"
        Me.clabel_29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWriteSector1
        '
        Me.txtWriteSector1.AcceptsReturn = True
        Me.txtWriteSector1.BackColor = System.Drawing.SystemColors.Window
        Me.txtWriteSector1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWriteSector1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWriteSector1.Location = New System.Drawing.Point(76, 54)
        Me.txtWriteSector1.MaxLength = 32
        Me.txtWriteSector1.Name = "txtWriteSector1"
        Me.txtWriteSector1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWriteSector1.Size = New System.Drawing.Size(209, 21)
        Me.txtWriteSector1.TabIndex = 50
        Me.txtWriteSector1.Text = "000102030405060708090A0B0C0D0E0F"
        Me.txtWriteSector1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'clabel_28
        '
        Me.clabel_28.BackColor = System.Drawing.SystemColors.Control
        Me.clabel_28.Cursor = System.Windows.Forms.Cursors.Default
        Me.clabel_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clabel_28.Location = New System.Drawing.Point(14, 56)
        Me.clabel_28.Name = "clabel_28"
        Me.clabel_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.clabel_28.Size = New System.Drawing.Size(56, 17)
        Me.clabel_28.TabIndex = 51
        Me.clabel_28.Text = "Block-1:"
        Me.clabel_28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWriteSector0
        '
        Me.txtWriteSector0.AcceptsReturn = True
        Me.txtWriteSector0.BackColor = System.Drawing.SystemColors.Window
        Me.txtWriteSector0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWriteSector0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWriteSector0.Location = New System.Drawing.Point(75, 27)
        Me.txtWriteSector0.MaxLength = 32
        Me.txtWriteSector0.Name = "txtWriteSector0"
        Me.txtWriteSector0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWriteSector0.Size = New System.Drawing.Size(209, 21)
        Me.txtWriteSector0.TabIndex = 15
        Me.txtWriteSector0.Text = "000102030405060708090A0B0C0D0E0F"
        Me.txtWriteSector0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkWriteSector
        '
        Me.chkWriteSector.BackColor = System.Drawing.SystemColors.Control
        Me.chkWriteSector.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWriteSector.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWriteSector.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWriteSector.Location = New System.Drawing.Point(8, 0)
        Me.chkWriteSector.Name = "chkWriteSector"
        Me.chkWriteSector.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWriteSector.Size = New System.Drawing.Size(106, 17)
        Me.chkWriteSector.TabIndex = 12
        Me.chkWriteSector.Text = "WriteSector"
        Me.chkWriteSector.UseVisualStyleBackColor = False
        '
        'cLabel_27
        '
        Me.cLabel_27.BackColor = System.Drawing.SystemColors.Control
        Me.cLabel_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLabel_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLabel_27.Location = New System.Drawing.Point(13, 29)
        Me.cLabel_27.Name = "cLabel_27"
        Me.cLabel_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cLabel_27.Size = New System.Drawing.Size(56, 17)
        Me.cLabel_27.TabIndex = 49
        Me.cLabel_27.Text = "Block-0:"
        Me.cLabel_27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkHalt02
        '
        Me.chkHalt02.BackColor = System.Drawing.SystemColors.Control
        Me.chkHalt02.Checked = True
        Me.chkHalt02.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHalt02.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHalt02.Enabled = False
        Me.chkHalt02.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHalt02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHalt02.Location = New System.Drawing.Point(13, 314)
        Me.chkHalt02.Name = "chkHalt02"
        Me.chkHalt02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHalt02.Size = New System.Drawing.Size(77, 17)
        Me.chkHalt02.TabIndex = 28
        Me.chkHalt02.Text = "Halt"
        Me.chkHalt02.UseVisualStyleBackColor = False
        '
        'chkSelect02
        '
        Me.chkSelect02.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelect02.Checked = True
        Me.chkSelect02.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelect02.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSelect02.Enabled = False
        Me.chkSelect02.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelect02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelect02.Location = New System.Drawing.Point(13, 5)
        Me.chkSelect02.Name = "chkSelect02"
        Me.chkSelect02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSelect02.Size = New System.Drawing.Size(77, 17)
        Me.chkSelect02.TabIndex = 1
        Me.chkSelect02.Text = "Select"
        Me.chkSelect02.UseVisualStyleBackColor = False
        '
        'pValue
        '
        Me.pValue.Controls.Add(Me.GroupBox20)
        Me.pValue.Controls.Add(Me.chkHalt03)
        Me.pValue.Controls.Add(Me.GroupBox10)
        Me.pValue.Controls.Add(Me.Frame12)
        Me.pValue.Controls.Add(Me.Frame1)
        Me.pValue.Controls.Add(Me.chkSelect03)
        Me.pValue.Location = New System.Drawing.Point(4, 25)
        Me.pValue.Name = "pValue"
        Me.pValue.Padding = New System.Windows.Forms.Padding(3)
        Me.pValue.Size = New System.Drawing.Size(309, 336)
        Me.pValue.TabIndex = 0
        Me.pValue.Text = "Value"
        Me.pValue.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox20.Controls.Add(Me.cSelKeyNum03)
        Me.GroupBox20.Controls.Add(Me.cSelKeyType03)
        Me.GroupBox20.Controls.Add(Me.cSelSector03)
        Me.GroupBox20.Controls.Add(Me.chkLogin03)
        Me.GroupBox20.Controls.Add(Me.clabel_30)
        Me.GroupBox20.Controls.Add(Me.clabel_31)
        Me.GroupBox20.Controls.Add(Me.clabel_32)
        Me.GroupBox20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox20.Location = New System.Drawing.Point(5, 28)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox20.Size = New System.Drawing.Size(301, 71)
        Me.GroupBox20.TabIndex = 45
        Me.GroupBox20.TabStop = False
        '
        'cSelKeyNum03
        '
        Me.cSelKeyNum03.BackColor = System.Drawing.SystemColors.Window
        Me.cSelKeyNum03.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelKeyNum03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelKeyNum03.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelKeyNum03.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cSelKeyNum03.Location = New System.Drawing.Point(143, 38)
        Me.cSelKeyNum03.Name = "cSelKeyNum03"
        Me.cSelKeyNum03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelKeyNum03.Size = New System.Drawing.Size(75, 21)
        Me.cSelKeyNum03.TabIndex = 37
        '
        'cSelKeyType03
        '
        Me.cSelKeyType03.BackColor = System.Drawing.SystemColors.Window
        Me.cSelKeyType03.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelKeyType03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelKeyType03.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelKeyType03.Items.AddRange(New Object() {"Key A", "Key B"})
        Me.cSelKeyType03.Location = New System.Drawing.Point(220, 38)
        Me.cSelKeyType03.Name = "cSelKeyType03"
        Me.cSelKeyType03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelKeyType03.Size = New System.Drawing.Size(75, 21)
        Me.cSelKeyType03.TabIndex = 36
        '
        'cSelSector03
        '
        Me.cSelSector03.BackColor = System.Drawing.SystemColors.Window
        Me.cSelSector03.Cursor = System.Windows.Forms.Cursors.Default
        Me.cSelSector03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSelSector03.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cSelSector03.Items.AddRange(New Object() {"Sector 0", "Sector 1", "Sector 2", "Sector 3", "Sector 4", "Sector 5", "Sector 6", "Sector 7", "Sector 8", "Sector 9", "Sector 10", "Sector 11", "Sector 12", "Sector 13", "Sector 14", "Sector 15", "Sector 16", "Sector 17", "Sector 18", "Sector 19", "Sector 20", "Sector 21", "Sector 22", "Sector 23", "Sector 24", "Sector 25", "Sector 26", "Sector 27", "Sector 28", "Sector 29", "Sector 30", "Sector 31", "Sector 32", "Sector 33", "Sector 34", "Sector 35", "Sector 36", "Sector 37", "Sector 38", "Sector 39"})
        Me.cSelSector03.Location = New System.Drawing.Point(16, 38)
        Me.cSelSector03.Name = "cSelSector03"
        Me.cSelSector03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cSelSector03.Size = New System.Drawing.Size(114, 21)
        Me.cSelSector03.TabIndex = 35
        '
        'chkLogin03
        '
        Me.chkLogin03.BackColor = System.Drawing.SystemColors.Control
        Me.chkLogin03.Checked = True
        Me.chkLogin03.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLogin03.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLogin03.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLogin03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLogin03.Location = New System.Drawing.Point(8, -4)
        Me.chkLogin03.Name = "chkLogin03"
        Me.chkLogin03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLogin03.Size = New System.Drawing.Size(73, 25)
        Me.chkLogin03.TabIndex = 5
        Me.chkLogin03.Text = "Login"
        Me.chkLogin03.UseVisualStyleBackColor = False
    End Sub

End Class
