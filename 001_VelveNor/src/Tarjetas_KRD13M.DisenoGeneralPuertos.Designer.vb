Partial Class Tarjetas_KRD13M
	Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		
		'
		'clabel_30
		'
		Me.clabel_30.BackColor = System.Drawing.SystemColors.Control
		Me.clabel_30.Cursor = System.Windows.Forms.Cursors.Default
		Me.clabel_30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.clabel_30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.clabel_30.Location = New System.Drawing.Point(16, 18)
		Me.clabel_30.Name = "clabel_30"
		Me.clabel_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.clabel_30.Size = New System.Drawing.Size(114, 17)
		Me.clabel_30.TabIndex = 34
		Me.clabel_30.Text = "Sector realizar login"
		Me.clabel_30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'clabel_31
		'
		Me.clabel_31.BackColor = System.Drawing.SystemColors.Control
		Me.clabel_31.Cursor = System.Windows.Forms.Cursors.Default
		Me.clabel_31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.clabel_31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.clabel_31.Location = New System.Drawing.Point(146, 18)
		Me.clabel_31.Name = "clabel_31"
		Me.clabel_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.clabel_31.Size = New System.Drawing.Size(54, 17)
		Me.clabel_31.TabIndex = 33
		Me.clabel_31.Text = "Key Num"
		Me.clabel_31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'clabel_32
		'
		Me.clabel_32.BackColor = System.Drawing.SystemColors.Control
		Me.clabel_32.Cursor = System.Windows.Forms.Cursors.Default
		Me.clabel_32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.clabel_32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.clabel_32.Location = New System.Drawing.Point(220, 18)
		Me.clabel_32.Name = "clabel_32"
		Me.clabel_32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.clabel_32.Size = New System.Drawing.Size(64, 17)
		Me.clabel_32.TabIndex = 32
		Me.clabel_32.Text = "Key type"
		Me.clabel_32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'chkHalt03
		'
		Me.chkHalt03.BackColor = System.Drawing.SystemColors.Control
		Me.chkHalt03.Checked = True
		Me.chkHalt03.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkHalt03.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkHalt03.Enabled = False
		Me.chkHalt03.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkHalt03.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkHalt03.Location = New System.Drawing.Point(13, 314)
		Me.chkHalt03.Name = "chkHalt03"
		Me.chkHalt03.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkHalt03.Size = New System.Drawing.Size(77, 17)
		Me.chkHalt03.TabIndex = 44
		Me.chkHalt03.Text = "Halt"
		Me.chkHalt03.UseVisualStyleBackColor = False
		'
		'GroupBox10
		'
		Me.GroupBox10.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox10.Controls.Add(Me.cSelRBlock03)
		Me.GroupBox10.Controls.Add(Me.chkReadBlock03)
		Me.GroupBox10.Controls.Add(Me.clabel_33)
		Me.GroupBox10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox10.Location = New System.Drawing.Point(5, 105)
		Me.GroupBox10.Name = "GroupBox10"
		Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox10.Size = New System.Drawing.Size(301, 49)
		Me.GroupBox10.TabIndex = 39
		Me.GroupBox10.TabStop = False
		'
		'cSelRBlock03
		'
		Me.cSelRBlock03.BackColor = System.Drawing.SystemColors.Window
		Me.cSelRBlock03.Cursor = System.Windows.Forms.Cursors.Default
		Me.cSelRBlock03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cSelRBlock03.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cSelRBlock03.Items.AddRange(New Object(){"Block 0", "Block 1", "Block 2", "Block 3"})
		Me.cSelRBlock03.Location = New System.Drawing.Point(192, 20)
		Me.cSelRBlock03.Name = "cSelRBlock03"
		Me.cSelRBlock03.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cSelRBlock03.Size = New System.Drawing.Size(92, 21)
		Me.cSelRBlock03.TabIndex = 43
		'
		'chkReadBlock03
		'
		Me.chkReadBlock03.BackColor = System.Drawing.SystemColors.Control
		Me.chkReadBlock03.Checked = True
		Me.chkReadBlock03.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkReadBlock03.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkReadBlock03.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkReadBlock03.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReadBlock03.Location = New System.Drawing.Point(8, 0)
		Me.chkReadBlock03.Name = "chkReadBlock03"
		Me.chkReadBlock03.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkReadBlock03.Size = New System.Drawing.Size(97, 17)
		Me.chkReadBlock03.TabIndex = 10
		Me.chkReadBlock03.Text = "ReadBlock"
		Me.chkReadBlock03.UseVisualStyleBackColor = False
		'
		'clabel_33
		'
		Me.clabel_33.BackColor = System.Drawing.SystemColors.Control
		Me.clabel_33.Cursor = System.Windows.Forms.Cursors.Default
		Me.clabel_33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.clabel_33.Location = New System.Drawing.Point(13, 24)
		Me.clabel_33.Name = "clabel_33"
		Me.clabel_33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.clabel_33.Size = New System.Drawing.Size(161, 17)
		Me.clabel_33.TabIndex = 42
		Me.clabel_33.Text = "Bloque donde realizar la lectura:"
		Me.clabel_33.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Frame12
		'
		Me.Frame12.BackColor = System.Drawing.SystemColors.Control
		Me.Frame12.Controls.Add(Me.cSelROBlock)
		Me.Frame12.Controls.Add(Me.cSelRDBlock)
		Me.Frame12.Controls.Add(Me.clabel_38)
		Me.Frame12.Controls.Add(Me.clabel_37)
		Me.Frame12.Controls.Add(Me.clabel_39)
		Me.Frame12.Controls.Add(Me.chkRestore)
		Me.Frame12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame12.Location = New System.Drawing.Point(5, 242)
		Me.Frame12.Name = "Frame12"
		Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame12.Size = New System.Drawing.Size(301, 66)
		Me.Frame12.TabIndex = 7
		Me.Frame12.TabStop = False
		'
		'cSelROBlock
		'
		Me.cSelROBlock.BackColor = System.Drawing.SystemColors.Window
		Me.cSelROBlock.Cursor = System.Windows.Forms.Cursors.Default
		Me.cSelROBlock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cSelROBlock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cSelROBlock.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cSelROBlock.Items.AddRange(New Object(){"Block 0", "Block 1", "Block 2", "Block 3"})
		Me.cSelROBlock.Location = New System.Drawing.Point(14, 36)
		Me.cSelROBlock.Name = "cSelROBlock"
		Me.cSelROBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cSelROBlock.Size = New System.Drawing.Size(92, 21)
		Me.cSelROBlock.TabIndex = 70
		'
		'cSelRDBlock
		'
		Me.cSelRDBlock.BackColor = System.Drawing.SystemColors.Window
		Me.cSelRDBlock.Cursor = System.Windows.Forms.Cursors.Default
		Me.cSelRDBlock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cSelRDBlock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cSelRDBlock.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cSelRDBlock.Items.AddRange(New Object(){"Block 0", "Block 1", "Block 2", "Block 3"})
		Me.cSelRDBlock.Location = New System.Drawing.Point(192, 36)
		Me.cSelRDBlock.Name = "cSelRDBlock"
		Me.cSelRDBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cSelRDBlock.Size = New System.Drawing.Size(92, 21)
		Me.cSelRDBlock.TabIndex = 71
		'
		'clabel_38
		'
		Me.clabel_38.BackColor = System.Drawing.SystemColors.Control
		Me.clabel_38.Cursor = System.Windows.Forms.Cursors.Default
		Me.clabel_38.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.clabel_38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.clabel_38.Location = New System.Drawing.Point(117, 21)
		Me.clabel_38.Name = "clabel_38"
		Me.clabel_38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.clabel_38.Size = New System.Drawing.Size(64, 32)
		Me.clabel_38.TabIndex = 69
		Me.clabel_38.Text = ">>>"
		Me.clabel_38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'clabel_37
		'
		Me.clabel_37.BackColor = System.Drawing.SystemColors.Control
		Me.clabel_37.Cursor = System.Windows.Forms.Cursors.Default
		Me.clabel_37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.clabel_37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.clabel_37.Location = New System.Drawing.Point(14, 19)
		Me.clabel_37.Name = "clabel_37"
		Me.clabel_37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.clabel_37.Size = New System.Drawing.Size(92, 17)
		Me.clabel_37.TabIndex = 68
		Me.clabel_37.Text = "Origen"
		Me.clabel_37.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'clabel_39
		'
		Me.clabel_39.BackColor = System.Drawing.SystemColors.Control
		Me.clabel_39.Cursor = System.Windows.Forms.Cursors.Default
		Me.clabel_39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.clabel_39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.clabel_39.Location = New System.Drawing.Point(192, 19)
		Me.clabel_39.Name = "clabel_39"
		Me.clabel_39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.clabel_39.Size = New System.Drawing.Size(92, 17)
		Me.clabel_39.TabIndex = 67
		Me.clabel_39.Text = "Destino"
		Me.clabel_39.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'chkRestore
		'
		Me.chkRestore.BackColor = System.Drawing.SystemColors.Control
		Me.chkRestore.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkRestore.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkRestore.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRestore.Location = New System.Drawing.Point(8, 0)
		Me.chkRestore.Name = "chkRestore"
		Me.chkRestore.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkRestore.Size = New System.Drawing.Size(85, 17)
		Me.chkRestore.TabIndex = 25
		Me.chkRestore.Text = "Restore"
		Me.chkRestore.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.cSelIncDec)
		Me.Frame1.Controls.Add(Me.clabel_35)
		Me.Frame1.Controls.Add(Me.cSelIOBlock)
		Me.Frame1.Controls.Add(Me.cSelIDBlock)
		Me.Frame1.Controls.Add(Me.clabel_34)
		Me.Frame1.Controls.Add(Me.clabel_36)
		Me.Frame1.Controls.Add(Me.chkIncDec)
		Me.Frame1.Controls.Add(Me.txtIncrValue)
		Me.Frame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(5, 160)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(301, 76)
		Me.Frame1.TabIndex = 6
		Me.Frame1.TabStop = False
		'
		'cSelIncDec
		'
		Me.cSelIncDec.BackColor = System.Drawing.SystemColors.Window
		Me.cSelIncDec.Cursor = System.Windows.Forms.Cursors.Default
		Me.cSelIncDec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cSelIncDec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cSelIncDec.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cSelIncDec.Items.AddRange(New Object(){"Increment", "Decrement"})
		Me.cSelIncDec.Location = New System.Drawing.Point(27, 0)
		Me.cSelIncDec.Name = "cSelIncDec"
		Me.cSelIncDec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cSelIncDec.Size = New System.Drawing.Size(92, 21)
		Me.cSelIncDec.TabIndex = 77
		'
		'clabel_35
		'
		Me.clabel_35.BackColor = System.Drawing.SystemColors.Control
		Me.clabel_35.Cursor = System.Windows.Forms.Cursors.Default
		Me.clabel_35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.clabel_35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.clabel_35.Location = New System.Drawing.Point(118, 26)
		Me.clabel_35.Name = "clabel_35"
		Me.clabel_35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.clabel_35.Size = New System.Drawing.Size(65, 17)
		Me.clabel_35.TabIndex = 76
		Me.clabel_35.Text = "Valor"
		Me.clabel_35.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'cSelIOBlock
		'
		Me.cSelIOBlock.BackColor = System.Drawing.SystemColors.Window
		Me.cSelIOBlock.Cursor = System.Windows.Forms.Cursors.Default
		Me.cSelIOBlock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cSelIOBlock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cSelIOBlock.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cSelIOBlock.Items.AddRange(New Object(){"Block 0", "Block 1", "Block 2", "Block 3"})
		Me.cSelIOBlock.Location = New System.Drawing.Point(16, 43)
		Me.cSelIOBlock.Name = "cSelIOBlock"
		Me.cSelIOBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cSelIOBlock.Size = New System.Drawing.Size(92, 21)
		Me.cSelIOBlock.TabIndex = 74
		'
		'cSelIDBlock
		'
		Me.cSelIDBlock.BackColor = System.Drawing.SystemColors.Window
		Me.cSelIDBlock.Cursor = System.Windows.Forms.Cursors.Default
		Me.cSelIDBlock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cSelIDBlock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cSelIDBlock.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cSelIDBlock.Items.AddRange(New Object(){"Block 0", "Block 1", "Block 2", "Block 3"})
		Me.cSelIDBlock.Location = New System.Drawing.Point(192, 43)
		Me.cSelIDBlock.Name = "cSelIDBlock"
		Me.cSelIDBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cSelIDBlock.Size = New System.Drawing.Size(92, 21)
		Me.cSelIDBlock.TabIndex = 75
		'
		'clabel_34
		'
		Me.clabel_34.BackColor = System.Drawing.SystemColors.Control
		Me.clabel_34.Cursor = System.Windows.Forms.Cursors.Default
		Me.clabel_34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.clabel_34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.clabel_34.Location = New System.Drawing.Point(16, 26)
		Me.clabel_34.Name = "clabel_34"
		Me.clabel_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.clabel_34.Size = New System.Drawing.Size(92, 17)
		Me.clabel_34.TabIndex = 73
		Me.clabel_34.Text = "Origen"
		Me.clabel_34.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'clabel_36
		'
		Me.clabel_36.BackColor = System.Drawing.SystemColors.Control
		Me.clabel_36.Cursor = System.Windows.Forms.Cursors.Default
		Me.clabel_36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.clabel_36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.clabel_36.Location = New System.Drawing.Point(191, 26)
		Me.clabel_36.Name = "clabel_36"
		Me.clabel_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.clabel_36.Size = New System.Drawing.Size(92, 17)
		Me.clabel_36.TabIndex = 72
		Me.clabel_36.Text = "Destino"
		Me.clabel_36.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'chkIncDec
		'
		Me.chkIncDec.BackColor = System.Drawing.SystemColors.Control
		Me.chkIncDec.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkIncDec.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkIncDec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIncDec.Location = New System.Drawing.Point(8, -5)
		Me.chkIncDec.Name = "chkIncDec"
		Me.chkIncDec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkIncDec.Size = New System.Drawing.Size(97, 26)
		Me.chkIncDec.TabIndex = 20
		Me.chkIncDec.Text = "Increment"
		Me.chkIncDec.UseVisualStyleBackColor = False
		'
		'txtIncrValue
		'
		Me.txtIncrValue.AcceptsReturn = True
		Me.txtIncrValue.BackColor = System.Drawing.SystemColors.Window
		Me.txtIncrValue.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIncrValue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIncrValue.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIncrValue.Location = New System.Drawing.Point(118, 43)
		Me.txtIncrValue.MaxLength = 0
		Me.txtIncrValue.Name = "txtIncrValue"
		Me.txtIncrValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIncrValue.Size = New System.Drawing.Size(65, 21)
		Me.txtIncrValue.TabIndex = 23
		Me.txtIncrValue.Text = "00000001"
		Me.txtIncrValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'chkSelect03
		'
		Me.chkSelect03.BackColor = System.Drawing.SystemColors.Control
		Me.chkSelect03.Checked = True
		Me.chkSelect03.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkSelect03.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSelect03.Enabled = False
		Me.chkSelect03.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSelect03.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSelect03.Location = New System.Drawing.Point(13, 5)
		Me.chkSelect03.Name = "chkSelect03"
		Me.chkSelect03.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSelect03.Size = New System.Drawing.Size(77, 17)
		Me.chkSelect03.TabIndex = 37
		Me.chkSelect03.Text = "Select"
		Me.chkSelect03.UseVisualStyleBackColor = False
		'
		'pGeneral
		'
		Me.pGeneral.BackColor = System.Drawing.SystemColors.Control
		Me.pGeneral.Controls.Add(Me.cFrame_00)
		Me.pGeneral.Controls.Add(Me.cWakeUp)
		Me.pGeneral.Location = New System.Drawing.Point(4, 22)
		Me.pGeneral.Name = "pGeneral"
		Me.pGeneral.Padding = New System.Windows.Forms.Padding(3)
		Me.pGeneral.Size = New System.Drawing.Size(320, 414)
		Me.pGeneral.TabIndex = 1
		Me.pGeneral.Text = "General"
		'
		'cFrame_00
		'
		Me.cFrame_00.BackColor = System.Drawing.SystemColors.Control
		Me.cFrame_00.Controls.Add(Me.cConfig)
		Me.cFrame_00.Controls.Add(Me.cShutDown)
		Me.cFrame_00.Controls.Add(Me.cLedGreen)
		Me.cFrame_00.Controls.Add(Me.cLedRed)
		Me.cFrame_00.Controls.Add(Me.cBeeper)
		Me.cFrame_00.Controls.Add(Me.cTestLink)
		Me.cFrame_00.Controls.Add(Me.cStartUp)
		Me.cFrame_00.Controls.Add(Me.cGetFWVersion)
		Me.cFrame_00.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cFrame_00.Location = New System.Drawing.Point(23, 28)
		Me.cFrame_00.Name = "cFrame_00"
		Me.cFrame_00.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cFrame_00.Size = New System.Drawing.Size(271, 156)
		Me.cFrame_00.TabIndex = 2
		Me.cFrame_00.TabStop = False
		Me.cFrame_00.Text = "Instrucciones del lector"
		'
		'cConfig
		'
		Me.cConfig.BackColor = System.Drawing.SystemColors.Control
		Me.cConfig.Cursor = System.Windows.Forms.Cursors.Default
		Me.cConfig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cConfig.Location = New System.Drawing.Point(142, 120)
		Me.cConfig.Name = "cConfig"
		Me.cConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cConfig.Size = New System.Drawing.Size(111, 25)
		Me.cConfig.TabIndex = 8
		Me.cConfig.Text = "Configuración..."
		Me.cConfig.UseVisualStyleBackColor = False
		'
		'cShutDown
		'
		Me.cShutDown.BackColor = System.Drawing.SystemColors.Control
		Me.cShutDown.Cursor = System.Windows.Forms.Cursors.Default
		Me.cShutDown.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cShutDown.Location = New System.Drawing.Point(17, 120)
		Me.cShutDown.Name = "cShutDown"
		Me.cShutDown.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cShutDown.Size = New System.Drawing.Size(111, 25)
		Me.cShutDown.TabIndex = 4
		Me.cShutDown.Text = "ShutDown"
		Me.cShutDown.UseVisualStyleBackColor = False
		'
		'cLedGreen
		'
		Me.cLedGreen.BackColor = System.Drawing.SystemColors.Control
		Me.cLedGreen.Cursor = System.Windows.Forms.Cursors.Default
		Me.cLedGreen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cLedGreen.Location = New System.Drawing.Point(142, 24)
		Me.cLedGreen.Name = "cLedGreen"
		Me.cLedGreen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cLedGreen.Size = New System.Drawing.Size(111, 25)
		Me.cLedGreen.TabIndex = 5
		Me.cLedGreen.Text = "Led verde"
		Me.cLedGreen.UseVisualStyleBackColor = False
		'
		'cLedRed
		'
		Me.cLedRed.BackColor = System.Drawing.SystemColors.Control
		Me.cLedRed.Cursor = System.Windows.Forms.Cursors.Default
		Me.cLedRed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cLedRed.Location = New System.Drawing.Point(142, 56)
		Me.cLedRed.Name = "cLedRed"
		Me.cLedRed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cLedRed.Size = New System.Drawing.Size(111, 25)
		Me.cLedRed.TabIndex = 6
		Me.cLedRed.Text = "Led rojo"
		Me.cLedRed.UseVisualStyleBackColor = False
		'
		'cBeeper
		'
		Me.cBeeper.BackColor = System.Drawing.SystemColors.Control
		Me.cBeeper.Cursor = System.Windows.Forms.Cursors.Default
		Me.cBeeper.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cBeeper.Location = New System.Drawing.Point(142, 88)
		Me.cBeeper.Name = "cBeeper"
		Me.cBeeper.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cBeeper.Size = New System.Drawing.Size(111, 25)
		Me.cBeeper.TabIndex = 7
		Me.cBeeper.Text = "Buzzer / Rele"
		Me.cBeeper.UseVisualStyleBackColor = False
		'
		'cTestLink
		'
		Me.cTestLink.BackColor = System.Drawing.SystemColors.Control
		Me.cTestLink.Cursor = System.Windows.Forms.Cursors.Default
		Me.cTestLink.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cTestLink.Location = New System.Drawing.Point(17, 24)
		Me.cTestLink.Name = "cTestLink"
		Me.cTestLink.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cTestLink.Size = New System.Drawing.Size(111, 25)
		Me.cTestLink.TabIndex = 1
		Me.cTestLink.Text = "TestLink"
		Me.cTestLink.UseVisualStyleBackColor = False
		'
		'cStartUp
		'
		Me.cStartUp.BackColor = System.Drawing.SystemColors.Control
		Me.cStartUp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cStartUp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cStartUp.Location = New System.Drawing.Point(17, 56)
		Me.cStartUp.Name = "cStartUp"
		Me.cStartUp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cStartUp.Size = New System.Drawing.Size(111, 25)
		Me.cStartUp.TabIndex = 2
		Me.cStartUp.Text = "StartUp"
		Me.cStartUp.UseVisualStyleBackColor = False
		'
		'cGetFWVersion
		'
		Me.cGetFWVersion.BackColor = System.Drawing.SystemColors.Control
		Me.cGetFWVersion.Cursor = System.Windows.Forms.Cursors.Default
		Me.cGetFWVersion.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cGetFWVersion.Location = New System.Drawing.Point(17, 88)
		Me.cGetFWVersion.Name = "cGetFWVersion"
		Me.cGetFWVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cGetFWVersion.Size = New System.Drawing.Size(111, 25)
		Me.cGetFWVersion.TabIndex = 3
		Me.cGetFWVersion.Text = "GetFWVersion"
		Me.cGetFWVersion.UseVisualStyleBackColor = False
		'
		'cWakeUp
		'
		Me.cWakeUp.BackColor = System.Drawing.SystemColors.Control
		Me.cWakeUp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cWakeUp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cWakeUp.Location = New System.Drawing.Point(240, 383)
		Me.cWakeUp.Name = "cWakeUp"
		Me.cWakeUp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cWakeUp.Size = New System.Drawing.Size(74, 25)
		Me.cWakeUp.TabIndex = 14
		Me.cWakeUp.Text = "WakeUp"
		Me.cWakeUp.UseVisualStyleBackColor = False
		'
		'pAutoRun
		'
		Me.pAutoRun.BackColor = System.Drawing.SystemColors.Control
		Me.pAutoRun.Controls.Add(Me.tabAutoRun)
		Me.pAutoRun.Location = New System.Drawing.Point(4, 22)
		Me.pAutoRun.Name = "pAutoRun"
		Me.pAutoRun.Size = New System.Drawing.Size(320, 414)
		Me.pAutoRun.TabIndex = 5
		Me.pAutoRun.Text = "AutoRun"
		'
		'pSVR
		'
		Me.pSVR.BackColor = System.Drawing.SystemColors.Control
		Me.pSVR.Controls.Add(Me.cInfoSVR)
		Me.pSVR.Controls.Add(Me.txtSVRNodeId)
		Me.pSVR.Controls.Add(Me.txtSVRAppId)
		Me.pSVR.Controls.Add(Me.cLabel_10)
		Me.pSVR.Controls.Add(Me.cLabel_09)
		Me.pSVR.Controls.Add(Me.sSVRLocPort)
		Me.pSVR.Controls.Add(Me.cLabel_08)
		Me.pSVR.Controls.Add(Me.cmdCloseSVR)
		Me.pSVR.Controls.Add(Me.cmdOpenSVR)
		Me.pSVR.Location = New System.Drawing.Point(4, 22)
		Me.pSVR.Name = "pSVR"
		Me.pSVR.Padding = New System.Windows.Forms.Padding(3)
		Me.pSVR.Size = New System.Drawing.Size(335, 129)
		Me.pSVR.TabIndex = 4
		Me.pSVR.Text = "KSP Server"
		'
		'cInfoSVR
		'
		Me.cInfoSVR.AutoSize = True
		Me.cInfoSVR.Location = New System.Drawing.Point(8, 93)
		Me.cInfoSVR.Name = "cInfoSVR"
		Me.cInfoSVR.Size = New System.Drawing.Size(47, 13)
		Me.cInfoSVR.TabIndex = 224
		Me.cInfoSVR.Text = "InfoSVR"
		'
		'txtSVRNodeId
		'
		Me.txtSVRNodeId.AcceptsReturn = True
		Me.txtSVRNodeId.BackColor = System.Drawing.SystemColors.Window
		Me.txtSVRNodeId.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSVRNodeId.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSVRNodeId.Location = New System.Drawing.Point(159, 65)
		Me.txtSVRNodeId.MaxLength = 0
		Me.txtSVRNodeId.Name = "txtSVRNodeId"
		Me.txtSVRNodeId.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSVRNodeId.Size = New System.Drawing.Size(25, 20)
		Me.txtSVRNodeId.TabIndex = 3
		Me.txtSVRNodeId.Text = "1"
		Me.txtSVRNodeId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtSVRAppId
		'
		Me.txtSVRAppId.AcceptsReturn = True
		Me.txtSVRAppId.BackColor = System.Drawing.SystemColors.Window
		Me.txtSVRAppId.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSVRAppId.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSVRAppId.Location = New System.Drawing.Point(60, 65)
		Me.txtSVRAppId.MaxLength = 0
		Me.txtSVRAppId.Name = "txtSVRAppId"
		Me.txtSVRAppId.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSVRAppId.Size = New System.Drawing.Size(25, 20)
		Me.txtSVRAppId.TabIndex = 2
		Me.txtSVRAppId.Text = "14"
		Me.txtSVRAppId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cLabel_10
		'
		Me.cLabel_10.BackColor = System.Drawing.SystemColors.Control
		Me.cLabel_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.cLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cLabel_10.Location = New System.Drawing.Point(91, 65)
		Me.cLabel_10.Name = "cLabel_10"
		Me.cLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cLabel_10.Size = New System.Drawing.Size(65, 17)
		Me.cLabel_10.TabIndex = 223
		Me.cLabel_10.Text = "NodeId :"
		Me.cLabel_10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cLabel_09
		'
		Me.cLabel_09.BackColor = System.Drawing.SystemColors.Control
		Me.cLabel_09.Cursor = System.Windows.Forms.Cursors.Default
		Me.cLabel_09.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cLabel_09.Location = New System.Drawing.Point(6, 65)
		Me.cLabel_09.Name = "cLabel_09"
		Me.cLabel_09.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cLabel_09.Size = New System.Drawing.Size(52, 17)
		Me.cLabel_09.TabIndex = 222
		Me.cLabel_09.Text = "AppId :"
		Me.cLabel_09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'sSVRLocPort
		'
		Me.sSVRLocPort.AcceptsReturn = True
		Me.sSVRLocPort.BackColor = System.Drawing.SystemColors.Window
		Me.sSVRLocPort.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.sSVRLocPort.ForeColor = System.Drawing.SystemColors.WindowText
		Me.sSVRLocPort.Location = New System.Drawing.Point(144, 23)
		Me.sSVRLocPort.MaxLength = 0
		Me.sSVRLocPort.Name = "sSVRLocPort"
		Me.sSVRLocPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.sSVRLocPort.Size = New System.Drawing.Size(41, 20)
		Me.sSVRLocPort.TabIndex = 1
		Me.sSVRLocPort.Text = "6601"
		Me.sSVRLocPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cLabel_08
		'
		Me.cLabel_08.Location = New System.Drawing.Point(20, 23)
		Me.cLabel_08.Name = "cLabel_08"
		Me.cLabel_08.Size = New System.Drawing.Size(120, 15)
		Me.cLabel_08.TabIndex = 219
		Me.cLabel_08.Text = "Puerto de escucha:"
		Me.cLabel_08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cmdCloseSVR
		'
		Me.cmdCloseSVR.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCloseSVR.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCloseSVR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCloseSVR.Location = New System.Drawing.Point(199, 59)
		Me.cmdCloseSVR.Name = "cmdCloseSVR"
		Me.cmdCloseSVR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCloseSVR.Size = New System.Drawing.Size(111, 40)
		Me.cmdCloseSVR.TabIndex = 5
		Me.cmdCloseSVR.Text = "Encerrar servidor TCP"
		Me.cmdCloseSVR.UseVisualStyleBackColor = False
		'
		'cmdOpenSVR
		'
		Me.cmdOpenSVR.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOpenSVR.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOpenSVR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOpenSVR.Location = New System.Drawing.Point(199, 13)
		Me.cmdOpenSVR.Name = "cmdOpenSVR"
		Me.cmdOpenSVR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOpenSVR.Size = New System.Drawing.Size(111, 40)
		Me.cmdOpenSVR.TabIndex = 4
		Me.cmdOpenSVR.Text = "Abrir servidor TCP"
		Me.cmdOpenSVR.UseVisualStyleBackColor = False
		'
		'cInfoCOM
		'
		Me.cInfoCOM.AutoSize = True
		Me.cInfoCOM.Location = New System.Drawing.Point(1145, 63)
		Me.cInfoCOM.Name = "cInfoCOM"
		Me.cInfoCOM.Size = New System.Drawing.Size(49, 13)
		Me.cInfoCOM.TabIndex = 325
		Me.cInfoCOM.Text = "InfoCOM"
		Me.cInfoCOM.Visible = False
		'
		'cTabControl2
		'
		Me.cTabControl2.Controls.Add(Me.pGeneral)
		Me.cTabControl2.Controls.Add(Me.pAutoRun)
		Me.cTabControl2.Controls.Add(Me.pBiomax)
		Me.cTabControl2.Location = New System.Drawing.Point(1159, 137)
		Me.cTabControl2.Name = "cTabControl2"
		Me.cTabControl2.SelectedIndex = 0
		Me.cTabControl2.Size = New System.Drawing.Size(328, 440)
		Me.cTabControl2.TabIndex = 337
		'
		'pBiomax
		'
		Me.pBiomax.BackColor = System.Drawing.SystemColors.Control
		Me.pBiomax.Controls.Add(Me.cFrame_02)
		Me.pBiomax.Location = New System.Drawing.Point(4, 22)
		Me.pBiomax.Name = "pBiomax"
		Me.pBiomax.Size = New System.Drawing.Size(320, 414)
		Me.pBiomax.TabIndex = 2
		Me.pBiomax.Text = "Biomax2"
		'
		'clear
		'
		Me.clear.BackColor = System.Drawing.SystemColors.Control
		Me.clear.Cursor = System.Windows.Forms.Cursors.Default
		Me.clear.ForeColor = System.Drawing.SystemColors.ControlText
		Me.clear.Location = New System.Drawing.Point(1493, 550)
		Me.clear.Name = "clear"
		Me.clear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.clear.Size = New System.Drawing.Size(430, 25)
		Me.clear.TabIndex = 322
		Me.clear.Text = "Clear"
		Me.clear.UseVisualStyleBackColor = False
		'
		'clabel_02
		'
		Me.clabel_02.Location = New System.Drawing.Point(11, 24)
		Me.clabel_02.Name = "clabel_02"
		Me.clabel_02.Size = New System.Drawing.Size(166, 15)
		Me.clabel_02.TabIndex = 19
		Me.clabel_02.Text = "Dirección IP del terminal:"
		'
		'pTCP
		'
		Me.pTCP.BackColor = System.Drawing.SystemColors.Control
		Me.pTCP.Controls.Add(Me.cInfoTCP)
		Me.pTCP.Controls.Add(Me.clabel_02)
		Me.pTCP.Controls.Add(Me.cmdCloseTCP)
		Me.pTCP.Controls.Add(Me.txtTCPAddr)
		Me.pTCP.Controls.Add(Me.cmdOpenTCP)
		Me.pTCP.Location = New System.Drawing.Point(4, 22)
		Me.pTCP.Name = "pTCP"
		Me.pTCP.Padding = New System.Windows.Forms.Padding(3)
		Me.pTCP.Size = New System.Drawing.Size(335, 129)
		Me.pTCP.TabIndex = 1
		Me.pTCP.Text = "TCP"
		'
		'cmdCloseTCP
		'
		Me.cmdCloseTCP.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCloseTCP.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCloseTCP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCloseTCP.Location = New System.Drawing.Point(199, 59)
		Me.cmdCloseTCP.Name = "cmdCloseTCP"
		Me.cmdCloseTCP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCloseTCP.Size = New System.Drawing.Size(111, 40)
		Me.cmdCloseTCP.TabIndex = 3
		Me.cmdCloseTCP.Text = "Encerrar "
		Me.cmdCloseTCP.UseVisualStyleBackColor = False
		'
		'txtTCPAddr
		'
		Me.txtTCPAddr.AcceptsReturn = True
		Me.txtTCPAddr.BackColor = System.Drawing.SystemColors.Window
		Me.txtTCPAddr.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTCPAddr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTCPAddr.Location = New System.Drawing.Point(39, 44)
		Me.txtTCPAddr.MaxLength = 15
		Me.txtTCPAddr.Name = "txtTCPAddr"
		Me.txtTCPAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTCPAddr.Size = New System.Drawing.Size(113, 20)
		Me.txtTCPAddr.TabIndex = 1
		Me.txtTCPAddr.Text = "192.168.123.10"
		Me.txtTCPAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmdOpenTCP
		'
		Me.cmdOpenTCP.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOpenTCP.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOpenTCP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOpenTCP.Location = New System.Drawing.Point(199, 13)
		Me.cmdOpenTCP.Name = "cmdOpenTCP"
		Me.cmdOpenTCP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOpenTCP.Size = New System.Drawing.Size(111, 40)
		Me.cmdOpenTCP.TabIndex = 2
		Me.cmdOpenTCP.Text = "Abrir TCP"
		Me.cmdOpenTCP.UseVisualStyleBackColor = False
		'
		'chkDirectMode
		'
		Me.chkDirectMode.AutoSize = True
		Me.chkDirectMode.Location = New System.Drawing.Point(16, 108)
		Me.chkDirectMode.Name = "chkDirectMode"
		Me.chkDirectMode.Size = New System.Drawing.Size(158, 17)
		Me.chkDirectMode.TabIndex = 102
		Me.chkDirectMode.Text = "KSP - Comunicación directa"
		Me.chkDirectMode.UseVisualStyleBackColor = True
		'
		'cSelBioPort
		'
		Me.cSelBioPort.BackColor = System.Drawing.SystemColors.Window
		Me.cSelBioPort.Cursor = System.Windows.Forms.Cursors.Default
		Me.cSelBioPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cSelBioPort.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cSelBioPort.Items.AddRange(New Object(){"UART-0", "UART-1", "UART-2"})
		Me.cSelBioPort.Location = New System.Drawing.Point(56, 37)
		Me.cSelBioPort.Name = "cSelBioPort"
		Me.cSelBioPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cSelBioPort.Size = New System.Drawing.Size(81, 21)
		Me.cSelBioPort.TabIndex = 2
		'
		'cSelMode
		'
		Me.cSelMode.BackColor = System.Drawing.SystemColors.Window
		Me.cSelMode.Cursor = System.Windows.Forms.Cursors.Default
		Me.cSelMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cSelMode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cSelMode.Items.AddRange(New Object(){"0x2x > KPlus2 Mode", "0x4x > Reader Mode", "0x8x > Transparent Mode"})
		Me.cSelMode.Location = New System.Drawing.Point(16, 80)
		Me.cSelMode.Name = "cSelMode"
		Me.cSelMode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cSelMode.Size = New System.Drawing.Size(161, 21)
		Me.cSelMode.TabIndex = 3
		'
		'cLabel_11
		'
		Me.cLabel_11.BackColor = System.Drawing.SystemColors.Control
		Me.cLabel_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.cLabel_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cLabel_11.Location = New System.Drawing.Point(8, 21)
		Me.cLabel_11.Name = "cLabel_11"
		Me.cLabel_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cLabel_11.Size = New System.Drawing.Size(177, 17)
		Me.cLabel_11.TabIndex = 101
		Me.cLabel_11.Text = "Lector conectado al puerto:"
		'
		'cLabel_12
		'
		Me.cLabel_12.BackColor = System.Drawing.SystemColors.Control
		Me.cLabel_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.cLabel_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cLabel_12.Location = New System.Drawing.Point(8, 64)
		Me.cLabel_12.Name = "cLabel_12"
		Me.cLabel_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cLabel_12.Size = New System.Drawing.Size(169, 17)
		Me.cLabel_12.TabIndex = 100
		Me.cLabel_12.Text = "Puerto configurado en modo:"
		'
		'frmBiomax
		'
		Me.frmBiomax.BackColor = System.Drawing.SystemColors.Control
		Me.frmBiomax.Controls.Add(Me.chkDirectMode)
		Me.frmBiomax.Controls.Add(Me.cSelBioPort)
		Me.frmBiomax.Controls.Add(Me.cSelMode)
		Me.frmBiomax.Controls.Add(Me.cLabel_11)
		Me.frmBiomax.Controls.Add(Me.cLabel_12)
		Me.frmBiomax.Controls.Add(Me.chkBioMax2)
		Me.frmBiomax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmBiomax.Location = New System.Drawing.Point(1493, 2)
		Me.frmBiomax.Name = "frmBiomax"
		Me.frmBiomax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmBiomax.Size = New System.Drawing.Size(193, 129)
		Me.frmBiomax.TabIndex = 319
		Me.frmBiomax.TabStop = False
		'
		'chkBioMax2
		'
		Me.chkBioMax2.BackColor = System.Drawing.SystemColors.Control
		Me.chkBioMax2.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBioMax2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBioMax2.Location = New System.Drawing.Point(6, 0)
		Me.chkBioMax2.Name = "chkBioMax2"
		Me.chkBioMax2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBioMax2.Size = New System.Drawing.Size(177, 17)
		Me.chkBioMax2.TabIndex = 1
		Me.chkBioMax2.Text = "Utilizar BioMax2 de pasarela"
		Me.chkBioMax2.UseVisualStyleBackColor = False
		'
		'cmdOpenCOM
		'
		Me.cmdOpenCOM.BackColor = System.Drawing.Color.Gainsboro
		Me.cmdOpenCOM.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOpenCOM.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(64, 64, 64)
		Me.cmdOpenCOM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
		Me.cmdOpenCOM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
		Me.cmdOpenCOM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdOpenCOM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOpenCOM.Location = New System.Drawing.Point(199, 5)
		Me.cmdOpenCOM.Name = "cmdOpenCOM"
		Me.cmdOpenCOM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOpenCOM.Size = New System.Drawing.Size(111, 40)
		Me.cmdOpenCOM.TabIndex = 3
		Me.cmdOpenCOM.Text = "Abrir COM"
		Me.cmdOpenCOM.UseVisualStyleBackColor = False
		'
		'Label43
		'
		Me.Label43.AutoSize = True
		Me.Label43.Location = New System.Drawing.Point(14, 92)
		Me.Label43.Name = "Label43"
		Me.Label43.Size = New System.Drawing.Size(136, 26)
		Me.Label43.TabIndex = 268
		Me.Label43.Text = "1º Seleccionar puerto COM"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"2º Clic en 'Abrir COM'"
		'
		'cSelCOM
		'
		Me.cSelCOM.BackColor = System.Drawing.SystemColors.Window
		Me.cSelCOM.Cursor = System.Windows.Forms.Cursors.Default
		Me.cSelCOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cSelCOM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cSelCOM.Location = New System.Drawing.Point(86, 24)
		Me.cSelCOM.Name = "cSelCOM"
		Me.cSelCOM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cSelCOM.Size = New System.Drawing.Size(64, 21)
		Me.cSelCOM.TabIndex = 1
		'
		'cSelBaudRate
		'
		Me.cSelBaudRate.BackColor = System.Drawing.SystemColors.Window
		Me.cSelBaudRate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cSelBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cSelBaudRate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cSelBaudRate.Items.AddRange(New Object(){"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
		Me.cSelBaudRate.Location = New System.Drawing.Point(86, 56)
		Me.cSelBaudRate.Name = "cSelBaudRate"
		Me.cSelBaudRate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cSelBaudRate.Size = New System.Drawing.Size(96, 21)
		Me.cSelBaudRate.TabIndex = 2
		'
		'clabel_01
		'
		Me.clabel_01.Location = New System.Drawing.Point(8, 58)
		Me.clabel_01.Name = "clabel_01"
		Me.clabel_01.Size = New System.Drawing.Size(78, 17)
		Me.clabel_01.TabIndex = 15
		Me.clabel_01.Text = "Baud Rate : "
		Me.clabel_01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'clabel_00
		'
		Me.clabel_00.Location = New System.Drawing.Point(12, 26)
		Me.clabel_00.Name = "clabel_00"
		Me.clabel_00.Size = New System.Drawing.Size(72, 16)
		Me.clabel_00.TabIndex = 14
		Me.clabel_00.Text = "Puerto:"
		Me.clabel_00.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cmdCloseCOM
		'
		Me.cmdCloseCOM.BackColor = System.Drawing.Color.Gainsboro
		Me.cmdCloseCOM.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCloseCOM.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(64, 64, 64)
		Me.cmdCloseCOM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
		Me.cmdCloseCOM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
		Me.cmdCloseCOM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdCloseCOM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCloseCOM.Location = New System.Drawing.Point(199, 51)
		Me.cmdCloseCOM.Name = "cmdCloseCOM"
		Me.cmdCloseCOM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCloseCOM.Size = New System.Drawing.Size(111, 34)
		Me.cmdCloseCOM.TabIndex = 4
		Me.cmdCloseCOM.Text = "Encerrar COM"
		Me.cmdCloseCOM.UseVisualStyleBackColor = False
		'
		'pCOM
		'
		Me.pCOM.BackColor = System.Drawing.Color.Transparent
		Me.pCOM.Controls.Add(Me.Button11)
		Me.pCOM.Controls.Add(Me.Label43)
		Me.pCOM.Controls.Add(Me.cmdScanCOM)
		Me.pCOM.Controls.Add(Me.cSelCOM)
		Me.pCOM.Controls.Add(Me.cSelBaudRate)
		Me.pCOM.Controls.Add(Me.clabel_01)
		Me.pCOM.Controls.Add(Me.clabel_00)
		Me.pCOM.Controls.Add(Me.cmdOpenCOM)
		Me.pCOM.Controls.Add(Me.cmdCloseCOM)
		Me.pCOM.Location = New System.Drawing.Point(4, 22)
		Me.pCOM.Name = "pCOM"
		Me.pCOM.Padding = New System.Windows.Forms.Padding(3)
		Me.pCOM.Size = New System.Drawing.Size(335, 129)
		Me.pCOM.TabIndex = 0
		Me.pCOM.Text = "COM"
		'
		'Button11
		'
		Me.Button11.BackColor = System.Drawing.Color.Gainsboro
		Me.Button11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(64, 64, 64)
		Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
		Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
		Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button11.ForeColor = System.Drawing.SystemColors.ControlText
		
	End Sub
#End Region 
End Class
