Partial Class listusu
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(listusu))
        Me.cf_Asesora_entrena_ps.Location = New System.Drawing.Point(869, 285)
        Me.cf_Asesora_entrena_ps.Name = "cf_Asesora_entrena_ps"
        Me.cf_Asesora_entrena_ps.Size = New System.Drawing.Size(117, 17)
        Me.cf_Asesora_entrena_ps.TabIndex = 16
        Me.cf_Asesora_entrena_ps.Text = "Asesora entrena ps"
        Me.cf_Asesora_entrena_ps.UseVisualStyleBackColor = True
        '
        'cf_asesora_entrena_pm
        '
        Me.cf_asesora_entrena_pm.AutoSize = True
        Me.cf_asesora_entrena_pm.Location = New System.Drawing.Point(869, 262)
        Me.cf_asesora_entrena_pm.Name = "cf_asesora_entrena_pm"
        Me.cf_asesora_entrena_pm.Size = New System.Drawing.Size(120, 17)
        Me.cf_asesora_entrena_pm.TabIndex = 15
        Me.cf_asesora_entrena_pm.Text = "Asesora entrena pm"
        Me.cf_asesora_entrena_pm.UseVisualStyleBackColor = True
        '
        'cf_sociois
        '
        Me.cf_sociois.AutoSize = True
        Me.cf_sociois.Location = New System.Drawing.Point(869, 239)
        Me.cf_sociois.Name = "cf_sociois"
        Me.cf_sociois.Size = New System.Drawing.Size(63, 17)
        Me.cf_sociois.TabIndex = 14
        Me.cf_sociois.Text = "Socio is"
        Me.cf_sociois.UseVisualStyleBackColor = True
        '
        'cf_socioit
        '
        Me.cf_socioit.AutoSize = True
        Me.cf_socioit.Location = New System.Drawing.Point(869, 216)
        Me.cf_socioit.Name = "cf_socioit"
        Me.cf_socioit.Size = New System.Drawing.Size(61, 17)
        Me.cf_socioit.TabIndex = 13
        Me.cf_socioit.Text = "Socio it"
        Me.cf_socioit.UseVisualStyleBackColor = True
        '
        'cf_socioim
        '
        Me.cf_socioim.AutoSize = True
        Me.cf_socioim.Location = New System.Drawing.Point(869, 193)
        Me.cf_socioim.Name = "cf_socioim"
        Me.cf_socioim.Size = New System.Drawing.Size(66, 17)
        Me.cf_socioim.TabIndex = 12
        Me.cf_socioim.Text = "Socio im"
        Me.cf_socioim.UseVisualStyleBackColor = True
        '
        'cf_bono_m5e
        '
        Me.cf_bono_m5e.AutoSize = True
        Me.cf_bono_m5e.Location = New System.Drawing.Point(869, 170)
        Me.cf_bono_m5e.Name = "cf_bono_m5e"
        Me.cf_bono_m5e.Size = New System.Drawing.Size(74, 17)
        Me.cf_bono_m5e.TabIndex = 11
        Me.cf_bono_m5e.Text = "Bono m5e"
        Me.cf_bono_m5e.UseVisualStyleBackColor = True
        '
        'cf_bono_s4e
        '
        Me.cf_bono_s4e.AutoSize = True
        Me.cf_bono_s4e.Location = New System.Drawing.Point(869, 147)
        Me.cf_bono_s4e.Name = "cf_bono_s4e"
        Me.cf_bono_s4e.Size = New System.Drawing.Size(71, 17)
        Me.cf_bono_s4e.TabIndex = 10
        Me.cf_bono_s4e.Text = "Bono s4e"
        Me.cf_bono_s4e.UseVisualStyleBackColor = True
        '
        'cf_entrada_1
        '
        Me.cf_entrada_1.AutoSize = True
        Me.cf_entrada_1.Location = New System.Drawing.Point(869, 124)
        Me.cf_entrada_1.Name = "cf_entrada_1"
        Me.cf_entrada_1.Size = New System.Drawing.Size(72, 17)
        Me.cf_entrada_1.TabIndex = 9
        Me.cf_entrada_1.Text = "Entrada 1"
        Me.cf_entrada_1.UseVisualStyleBackColor = True
        '
        'cf_cuotabonificada
        '
        Me.cf_cuotabonificada.AutoSize = True
        Me.cf_cuotabonificada.Location = New System.Drawing.Point(869, 101)
        Me.cf_cuotabonificada.Name = "cf_cuotabonificada"
        Me.cf_cuotabonificada.Size = New System.Drawing.Size(107, 17)
        Me.cf_cuotabonificada.TabIndex = 8
        Me.cf_cuotabonificada.Text = "Cuota Bonificada"
        Me.cf_cuotabonificada.UseVisualStyleBackColor = True
        '
        'cf_tutor_Acepta
        '
        Me.cf_tutor_Acepta.AutoSize = True
        Me.cf_tutor_Acepta.Location = New System.Drawing.Point(445, 38)
        Me.cf_tutor_Acepta.Name = "cf_tutor_Acepta"
        Me.cf_tutor_Acepta.Size = New System.Drawing.Size(87, 17)
        Me.cf_tutor_Acepta.TabIndex = 7
        Me.cf_tutor_Acepta.Text = "Tutor acepta"
        Me.cf_tutor_Acepta.UseVisualStyleBackColor = True
        '
        'cf_tutor
        '
        Me.cf_tutor.Location = New System.Drawing.Point(116, 35)
        Me.cf_tutor.Name = "cf_tutor"
        Me.cf_tutor.Size = New System.Drawing.Size(323, 20)
        Me.cf_tutor.TabIndex = 6
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(9, 35)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(32, 13)
        Me.Label73.TabIndex = 5
        Me.Label73.Text = "Tutor"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(9, 12)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(51, 13)
        Me.Label67.TabIndex = 4
        Me.Label67.Text = "Ip Adress"
        '
        'new_cf
        '
        Me.new_cf.AutoSize = True
        Me.new_cf.Location = New System.Drawing.Point(869, 78)
        Me.new_cf.Name = "new_cf"
        Me.new_cf.Size = New System.Drawing.Size(61, 17)
        Me.new_cf.TabIndex = 3
        Me.new_cf.Text = "New Cf"
        Me.new_cf.UseVisualStyleBackColor = True
        '
        'overage
        '
        Me.overage.AutoSize = True
        Me.overage.Location = New System.Drawing.Point(869, 55)
        Me.overage.Name = "overage"
        Me.overage.Size = New System.Drawing.Size(67, 17)
        Me.overage.TabIndex = 2
        Me.overage.Text = "Overage"
        Me.overage.UseVisualStyleBackColor = True
        '
        'approve
        '
        Me.approve.AutoSize = True
        Me.approve.Location = New System.Drawing.Point(869, 32)
        Me.approve.Name = "approve"
        Me.approve.Size = New System.Drawing.Size(66, 17)
        Me.approve.TabIndex = 1
        Me.approve.Text = "Approve"
        Me.approve.UseVisualStyleBackColor = True
        '
        'acceptedterms
        '
        Me.acceptedterms.AutoSize = True
        Me.acceptedterms.Location = New System.Drawing.Point(869, 9)
        Me.acceptedterms.Name = "acceptedterms"
        Me.acceptedterms.Size = New System.Drawing.Size(123, 17)
        Me.acceptedterms.TabIndex = 0
        Me.acceptedterms.Text = "Terminos Aceptados"
        Me.acceptedterms.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Gainsboro
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(584, 576)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(171, 32)
        Me.Button10.TabIndex = 225
        Me.Button10.Text = "Imprimir Hoja de Alta"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(366, 120)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(45, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 237
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(414, 120)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(45, 60)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 238
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(462, 120)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(45, 60)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 239
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(6, 614)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 32)
        Me.Button1.TabIndex = 226
        Me.Button1.Text = "Apuntarle a Curso o Abono y Cerrar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(223, 629)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(279, 13)
        Me.Label118.TabIndex = 227
        Me.Label118.Text = "Antes de Apuntar a curso Guarde si realizo otros cambios."
        '
        'listusu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1018, 651)
        Me.Controls.Add(Me.Label118)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.boton)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.LABELPROCE)
        Me.Controls.Add(Me.guar)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "listusu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Modificar / Consultar Usuario"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4_calendario.ResumeLayout(False)
        Me.Panel4_calendario.PerformLayout()
        Me.Panel3_horario.ResumeLayout(False)
        Me.Panel1_Calendario.ResumeLayout(False)
        Me.Panel1_Calendario.PerformLayout()
        Me.Panel2_horario.ResumeLayout(False)
        Me.Panel2_horario.PerformLayout()
        CType(Me.imagenred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.img_t2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_t1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_huella, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.FDataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.IDATAGRID4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.VDataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
