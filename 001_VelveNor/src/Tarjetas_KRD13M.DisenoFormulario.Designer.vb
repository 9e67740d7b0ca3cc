Partial Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tarjetas_KRD13M))
        Me.Button11.Location = New System.Drawing.Point(199, 90)
        Me.Button11.Name = "Button11"
        Me.Button11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button11.Size = New System.Drawing.Size(111, 34)
        Me.Button11.TabIndex = 269
        Me.Button11.Text = "Memorizar"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'cmdScanCOM
        '
        Me.cmdScanCOM.Image = CType(resources.GetObject("cmdScanCOM.Image"), System.Drawing.Image)
        Me.cmdScanCOM.Location = New System.Drawing.Point(156, 20)
        Me.cmdScanCOM.Name = "cmdScanCOM"
        Me.cmdScanCOM.Size = New System.Drawing.Size(26, 27)
        Me.cmdScanCOM.TabIndex = 18
        Me.cmdScanCOM.UseVisualStyleBackColor = True
        '
        'cTabControl1
        '
        Me.cTabControl1.Controls.Add(Me.pCOM)
        Me.cTabControl1.Controls.Add(Me.pTCP)
        Me.cTabControl1.Controls.Add(Me.pUDP)
        Me.cTabControl1.Controls.Add(Me.pKSP)
        Me.cTabControl1.Controls.Add(Me.pSVR)
        Me.cTabControl1.Location = New System.Drawing.Point(12, 12)
        Me.cTabControl1.Name = "cTabControl1"
        Me.cTabControl1.SelectedIndex = 0
        Me.cTabControl1.Size = New System.Drawing.Size(343, 155)
        Me.cTabControl1.TabIndex = 318
        '
        'cInfoDLL
        '
        Me.cInfoDLL.AutoSize = True
        Me.cInfoDLL.Location = New System.Drawing.Point(1163, 580)
        Me.cInfoDLL.Name = "cInfoDLL"
        Me.cInfoDLL.Size = New System.Drawing.Size(71, 13)
        Me.cInfoDLL.TabIndex = 336
        Me.cInfoDLL.Text = "DLL Version: "
        Me.cInfoDLL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'listInfo
        '
        Me.listInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.listInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.listInfo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.listInfo.Location = New System.Drawing.Point(13, 171)
        Me.listInfo.Name = "listInfo"
        Me.listInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.listInfo.Size = New System.Drawing.Size(342, 420)
        Me.listInfo.TabIndex = 317
        Me.listInfo.TabStop = False
        Me.listInfo.Visible = False
        '
        'cVersion
        '
        Me.cVersion.BackColor = System.Drawing.SystemColors.Control
        Me.cVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.cVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cVersion.Location = New System.Drawing.Point(1618, 578)
        Me.cVersion.Name = "cVersion"
        Me.cVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cVersion.Size = New System.Drawing.Size(305, 17)
        Me.cVersion.TabIndex = 320
        Me.cVersion.Text = "Versión 2.10a - 28/12/2012 - ABC - BRAVERO electronics, S.L."
        Me.cVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cBravero
        '
        Me.cBravero.BackColor = System.Drawing.Color.White
        Me.cBravero.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cBravero.ForeColor = System.Drawing.Color.Blue
        Me.cBravero.Location = New System.Drawing.Point(75, 93)
        Me.cBravero.Name = "cBravero"
        Me.cBravero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cBravero.Size = New System.Drawing.Size(145, 17)
        Me.cBravero.TabIndex = 6
        Me.cBravero.Text = "www.bravero.com"
        Me.cBravero.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.Color.White
        Me.Picture3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture3.Controls.Add(Me.Picture4)
        Me.Picture3.Controls.Add(Me.cBravero)
        Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture3.Location = New System.Drawing.Point(1696, 10)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture3.Size = New System.Drawing.Size(227, 121)
        Me.Picture3.TabIndex = 321
        Me.Picture3.TabStop = True
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.Color.White
        Me.Picture4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture4.Image = CType(resources.GetObject("Picture4.Image"), System.Drawing.Image)
        Me.Picture4.Location = New System.Drawing.Point(9, 21)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture4.Size = New System.Drawing.Size(206, 58)
        Me.Picture4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture4.TabIndex = 5
        Me.Picture4.TabStop = False
        '
        'cIdioma07
        '
        Me.cIdioma07.Location = New System.Drawing.Point(1199, 4)
        Me.cIdioma07.Name = "cIdioma07"
        Me.cIdioma07.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma07.TabIndex = 335
        Me.cIdioma07.TabStop = False
        '
        'cIdioma06
        '
        Me.cIdioma06.Location = New System.Drawing.Point(1239, 4)
        Me.cIdioma06.Name = "cIdioma06"
        Me.cIdioma06.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma06.TabIndex = 334
        Me.cIdioma06.TabStop = False
        '
        'cIdioma05
        '
        Me.cIdioma05.Location = New System.Drawing.Point(1279, 4)
        Me.cIdioma05.Name = "cIdioma05"
        Me.cIdioma05.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma05.TabIndex = 333
        Me.cIdioma05.TabStop = False
        '
        'cIdioma04
        '
        Me.cIdioma04.Location = New System.Drawing.Point(1319, 4)
        Me.cIdioma04.Name = "cIdioma04"
        Me.cIdioma04.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma04.TabIndex = 332
        Me.cIdioma04.TabStop = False
        '
        'cIdioma03
        '
        Me.cIdioma03.Location = New System.Drawing.Point(1359, 4)
        Me.cIdioma03.Name = "cIdioma03"
        Me.cIdioma03.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma03.TabIndex = 331
        Me.cIdioma03.TabStop = False
        '
        'cIdioma02
        '
        Me.cIdioma02.Location = New System.Drawing.Point(1399, 4)
        Me.cIdioma02.Name = "cIdioma02"
        Me.cIdioma02.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma02.TabIndex = 330
        Me.cIdioma02.TabStop = False
        '
        'cIdioma01
        '
        Me.cIdioma01.Location = New System.Drawing.Point(1439, 4)
        Me.cIdioma01.Name = "cIdioma01"
        Me.cIdioma01.Size = New System.Drawing.Size(25, 16)
        Me.cIdioma01.TabIndex = 329
        Me.cIdioma01.TabStop = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(361, 545)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(17, 13)
        Me.Label55.TabIndex = 342
        Me.Label55.Text = "T:"
        '
        'id_tarj
        '
        Me.id_tarj.AutoSize = True
        Me.id_tarj.Location = New System.Drawing.Point(384, 546)
        Me.id_tarj.Name = "id_tarj"
        Me.id_tarj.Size = New System.Drawing.Size(10, 13)
        Me.id_tarj.TabIndex = 343
        Me.id_tarj.Text = "-"
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 500
        '
        'Tarjetas_KRD13M
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(805, 613)
        Me.Controls.Add(Me.id_tarj)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.txtWriteBlock)
        Me.Controls.Add(Me.n_saldo)
        Me.Controls.Add(Me.cLabel_20)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cIdioma07)
        Me.Controls.Add(Me.cIdioma06)
        Me.Controls.Add(Me.cIdioma05)
        Me.Controls.Add(Me.cIdioma04)
        Me.Controls.Add(Me.cIdioma03)
        Me.Controls.Add(Me.cIdioma02)
        Me.Controls.Add(Me.cIdioma01)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Salir)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.cInfoCOM)
        Me.Controls.Add(Me.cTabControl2)
        Me.Controls.Add(Me.clear)
        Me.Controls.Add(Me.frmBiomax)
        Me.Controls.Add(Me.cTabControl1)
        Me.Controls.Add(Me.cInfoDLL)
        Me.Controls.Add(Me.listInfo)
        Me.Controls.Add(Me.cVersion)
        Me.Controls.Add(Me.Picture3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Tarjetas_KRD13M"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Modulo Tarjetas KRD13M"
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.cFrame_01.ResumeLayout(False)
        Me.cFrame_01.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.pKSP.ResumeLayout(False)
        Me.pKSP.PerformLayout()
        Me.pUDP.ResumeLayout(False)
        Me.pUDP.PerformLayout()
        Me.cFrame_02.ResumeLayout(False)
        Me.pBlock.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.tabAutoRun.ResumeLayout(False)
        Me.pSector.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.pValue.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.pGeneral.ResumeLayout(False)
        Me.cFrame_00.ResumeLayout(False)
        Me.pAutoRun.ResumeLayout(False)
        Me.pSVR.ResumeLayout(False)
        Me.pSVR.PerformLayout()
        Me.cTabControl2.ResumeLayout(False)
        Me.pBiomax.ResumeLayout(False)
        Me.pTCP.ResumeLayout(False)
        Me.pTCP.PerformLayout()
        Me.frmBiomax.ResumeLayout(False)
        Me.frmBiomax.PerformLayout()
        Me.pCOM.ResumeLayout(False)
        Me.pCOM.PerformLayout()
        Me.cTabControl1.ResumeLayout(False)
        Me.Picture3.ResumeLayout(False)
        Me.Picture3.PerformLayout()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cIdioma01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
