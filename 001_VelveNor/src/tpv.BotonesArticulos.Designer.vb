Partial Class tpv
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'fam4
        '
        Me.fam4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam4.Location = New System.Drawing.Point(512, 29)
        Me.fam4.Name = "fam4"
        Me.fam4.Size = New System.Drawing.Size(70, 70)
        Me.fam4.TabIndex = 58
        Me.fam4.Text = "Button12"
        Me.fam4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam4.UseVisualStyleBackColor = False
        '
        'fam5
        '
        Me.fam5.BackColor = System.Drawing.Color.Gainsboro
        Me.fam5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam5.Location = New System.Drawing.Point(583, 29)
        Me.fam5.Name = "fam5"
        Me.fam5.Size = New System.Drawing.Size(70, 70)
        Me.fam5.TabIndex = 59
        Me.fam5.Text = "Button20"
        Me.fam5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam5.UseVisualStyleBackColor = False
        '
        'fam6
        '
        Me.fam6.BackColor = System.Drawing.Color.Gainsboro
        Me.fam6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam6.Location = New System.Drawing.Point(654, 29)
        Me.fam6.Name = "fam6"
        Me.fam6.Size = New System.Drawing.Size(70, 70)
        Me.fam6.TabIndex = 60
        Me.fam6.Text = "Button21"
        Me.fam6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam6.UseVisualStyleBackColor = False
        '
        'fam7
        '
        Me.fam7.BackColor = System.Drawing.Color.Gainsboro
        Me.fam7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam7.Location = New System.Drawing.Point(725, 29)
        Me.fam7.Name = "fam7"
        Me.fam7.Size = New System.Drawing.Size(70, 70)
        Me.fam7.TabIndex = 61
        Me.fam7.Text = "Button30"
        Me.fam7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam7.UseVisualStyleBackColor = False
        '
        'fam8
        '
        Me.fam8.BackColor = System.Drawing.Color.Gainsboro
        Me.fam8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam8.Location = New System.Drawing.Point(796, 29)
        Me.fam8.Name = "fam8"
        Me.fam8.Size = New System.Drawing.Size(70, 70)
        Me.fam8.TabIndex = 62
        Me.fam8.Text = "Button55"
        Me.fam8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam8.UseVisualStyleBackColor = False
        '
        'fam9
        '
        Me.fam9.BackColor = System.Drawing.Color.Gainsboro
        Me.fam9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam9.Location = New System.Drawing.Point(867, 29)
        Me.fam9.Name = "fam9"
        Me.fam9.Size = New System.Drawing.Size(70, 70)
        Me.fam9.TabIndex = 63
        Me.fam9.Text = "Button56"
        Me.fam9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam9.UseVisualStyleBackColor = False
        '
        'art9
        '
        Me.art9.BackColor = System.Drawing.Color.Gainsboro
        Me.art9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art9.Location = New System.Drawing.Point(867, 133)
        Me.art9.Name = "art9"
        Me.art9.Size = New System.Drawing.Size(70, 70)
        Me.art9.TabIndex = 72
        Me.art9.Text = "Button3"
        Me.art9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art9.UseVisualStyleBackColor = False
        Me.art9.Visible = False
        '
        'art8
        '
        Me.art8.BackColor = System.Drawing.Color.Gainsboro
        Me.art8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art8.Location = New System.Drawing.Point(796, 133)
        Me.art8.Name = "art8"
        Me.art8.Size = New System.Drawing.Size(70, 70)
        Me.art8.TabIndex = 71
        Me.art8.Text = "Button4"
        Me.art8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art8.UseVisualStyleBackColor = False
        Me.art8.Visible = False
        '
        'art7
        '
        Me.art7.BackColor = System.Drawing.Color.Gainsboro
        Me.art7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art7.Location = New System.Drawing.Point(725, 133)
        Me.art7.Name = "art7"
        Me.art7.Size = New System.Drawing.Size(70, 70)
        Me.art7.TabIndex = 70
        Me.art7.Text = "Button5"
        Me.art7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art7.UseVisualStyleBackColor = False
        Me.art7.Visible = False
        '
        'art6
        '
        Me.art6.BackColor = System.Drawing.Color.Gainsboro
        Me.art6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art6.Location = New System.Drawing.Point(654, 133)
        Me.art6.Name = "art6"
        Me.art6.Size = New System.Drawing.Size(70, 70)
        Me.art6.TabIndex = 69
        Me.art6.Text = "Button6"
        Me.art6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art6.UseVisualStyleBackColor = False
        Me.art6.Visible = False
        '
        'art5
        '
        Me.art5.BackColor = System.Drawing.Color.Gainsboro
        Me.art5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art5.Location = New System.Drawing.Point(583, 133)
        Me.art5.Name = "art5"
        Me.art5.Size = New System.Drawing.Size(70, 70)
        Me.art5.TabIndex = 68
        Me.art5.Text = "Button7"
        Me.art5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art5.UseVisualStyleBackColor = False
        Me.art5.Visible = False
        '
        'art4
        '
        Me.art4.BackColor = System.Drawing.Color.Gainsboro
        Me.art4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art4.Location = New System.Drawing.Point(512, 133)
        Me.art4.Name = "art4"
        Me.art4.Size = New System.Drawing.Size(70, 70)
        Me.art4.TabIndex = 67
        Me.art4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art4.UseVisualStyleBackColor = False
        Me.art4.Visible = False
        '
        'art3
        '
        Me.art3.BackColor = System.Drawing.Color.Gainsboro
        Me.art3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art3.Location = New System.Drawing.Point(441, 133)
        Me.art3.Name = "art3"
        Me.art3.Size = New System.Drawing.Size(70, 70)
        Me.art3.TabIndex = 66
        Me.art3.Text = "Button9"
        Me.art3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art3.UseVisualStyleBackColor = False
        Me.art3.Visible = False
        '
        'art2
        '
        Me.art2.BackColor = System.Drawing.Color.Gainsboro
        Me.art2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art2.Location = New System.Drawing.Point(370, 133)
        Me.art2.Name = "art2"
        Me.art2.Size = New System.Drawing.Size(70, 70)
        Me.art2.TabIndex = 65
        Me.art2.Text = "Button10"
        Me.art2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art2.UseVisualStyleBackColor = False
        Me.art2.Visible = False
        '
        'art1
        '
        Me.art1.BackColor = System.Drawing.Color.Gainsboro
        Me.art1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art1.ForeColor = System.Drawing.Color.Black
        Me.art1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art1.Location = New System.Drawing.Point(299, 133)
        Me.art1.Name = "art1"
        Me.art1.Size = New System.Drawing.Size(70, 70)
        Me.art1.TabIndex = 64
        Me.art1.Text = "Button2"
        Me.art1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art1.UseVisualStyleBackColor = False
        Me.art1.Visible = False
        '
        'art18
        '
        Me.art18.BackColor = System.Drawing.Color.Gainsboro
        Me.art18.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art18.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art18.Location = New System.Drawing.Point(867, 205)
        Me.art18.Name = "art18"
        Me.art18.Size = New System.Drawing.Size(70, 70)
        Me.art18.TabIndex = 81
        Me.art18.Text = "Button14"
        Me.art18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art18.UseVisualStyleBackColor = False
        Me.art18.Visible = False
        '
        'art17
        '
        Me.art17.BackColor = System.Drawing.Color.Gainsboro
        Me.art17.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art17.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art17.Location = New System.Drawing.Point(796, 205)
        Me.art17.Name = "art17"
        Me.art17.Size = New System.Drawing.Size(70, 70)
        Me.art17.TabIndex = 80
        Me.art17.Text = "Button15"
        Me.art17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art17.UseVisualStyleBackColor = False
        Me.art17.Visible = False
        '
        'art16
        '
        Me.art16.BackColor = System.Drawing.Color.Gainsboro
        Me.art16.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art16.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art16.Location = New System.Drawing.Point(725, 205)
        Me.art16.Name = "art16"
        Me.art16.Size = New System.Drawing.Size(70, 70)
        Me.art16.TabIndex = 79
        Me.art16.Text = "Button16"
        Me.art16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art16.UseVisualStyleBackColor = False
        Me.art16.Visible = False
        '
        'art15
        '
        Me.art15.BackColor = System.Drawing.Color.Gainsboro
        Me.art15.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art15.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art15.Location = New System.Drawing.Point(654, 205)
        Me.art15.Name = "art15"
        Me.art15.Size = New System.Drawing.Size(70, 70)
        Me.art15.TabIndex = 78
        Me.art15.Text = "Button17"
        Me.art15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art15.UseVisualStyleBackColor = False
        Me.art15.Visible = False
        '
        'art14
        '
        Me.art14.BackColor = System.Drawing.Color.Gainsboro
        Me.art14.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art14.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art14.Location = New System.Drawing.Point(583, 205)
        Me.art14.Name = "art14"
        Me.art14.Size = New System.Drawing.Size(70, 70)
        Me.art14.TabIndex = 77
        Me.art14.Text = "Button18"
        Me.art14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art14.UseVisualStyleBackColor = False
        Me.art14.Visible = False
        '
        'art13
        '
        Me.art13.BackColor = System.Drawing.Color.Gainsboro
        Me.art13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art13.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art13.Location = New System.Drawing.Point(512, 205)
        Me.art13.Name = "art13"
        Me.art13.Size = New System.Drawing.Size(70, 70)
        Me.art13.TabIndex = 76
        Me.art13.Text = "Button19"
        Me.art13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art13.UseVisualStyleBackColor = False
        Me.art13.Visible = False
        '
        'art12
        '
        Me.art12.BackColor = System.Drawing.Color.Gainsboro
        Me.art12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art12.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art12.Location = New System.Drawing.Point(441, 205)
        Me.art12.Name = "art12"
        Me.art12.Size = New System.Drawing.Size(70, 70)
        Me.art12.TabIndex = 75
        Me.art12.Text = "Button22"
        Me.art12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art12.UseVisualStyleBackColor = False
        Me.art12.Visible = False
        '
        'art11
        '
        Me.art11.BackColor = System.Drawing.Color.Gainsboro
        Me.art11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art11.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art11.Location = New System.Drawing.Point(370, 205)
        Me.art11.Name = "art11"
        Me.art11.Size = New System.Drawing.Size(70, 70)
        Me.art11.TabIndex = 74
        Me.art11.Text = "Button23"
        Me.art11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art11.UseVisualStyleBackColor = False
        Me.art11.Visible = False
        '
        'art10
        '
        Me.art10.BackColor = System.Drawing.Color.Gainsboro
        Me.art10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art10.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art10.Location = New System.Drawing.Point(299, 205)
        Me.art10.Name = "art10"
        Me.art10.Size = New System.Drawing.Size(70, 70)
        Me.art10.TabIndex = 73
        Me.art10.Text = "Button2"
        Me.art10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art10.UseVisualStyleBackColor = False
        Me.art10.Visible = False
        '
        'art28
        '
        Me.art28.BackColor = System.Drawing.Color.Gainsboro
        Me.art28.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art28.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art28.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art28.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art28.Location = New System.Drawing.Point(867, 277)
        Me.art28.Name = "art28"
        Me.art28.Size = New System.Drawing.Size(70, 70)
        Me.art28.TabIndex = 90
        Me.art28.Text = "Button25"
        Me.art28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art28.UseVisualStyleBackColor = False
        Me.art28.Visible = False
        '
        'art27
        '
        Me.art27.BackColor = System.Drawing.Color.Gainsboro
        Me.art27.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art27.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art27.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art27.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art27.Location = New System.Drawing.Point(796, 277)
        Me.art27.Name = "art27"
        Me.art27.Size = New System.Drawing.Size(70, 70)
        Me.art27.TabIndex = 89
        Me.art27.Text = "Button26"
        Me.art27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art27.UseVisualStyleBackColor = False
        Me.art27.Visible = False
        '
        'art26
        '
        Me.art26.BackColor = System.Drawing.Color.Gainsboro
        Me.art26.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art26.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art26.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art26.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art26.Location = New System.Drawing.Point(725, 277)
        Me.art26.Name = "art26"
        Me.art26.Size = New System.Drawing.Size(70, 70)
        Me.art26.TabIndex = 88
        Me.art26.Text = "Button27"
        Me.art26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art26.UseVisualStyleBackColor = False
        Me.art26.Visible = False
        '
        'art25
        '
        Me.art25.BackColor = System.Drawing.Color.Gainsboro
        Me.art25.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art25.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art25.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art25.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art25.Location = New System.Drawing.Point(654, 277)
        Me.art25.Name = "art25"
        Me.art25.Size = New System.Drawing.Size(70, 70)
        Me.art25.TabIndex = 87
        Me.art25.Text = "Button28"
        Me.art25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art25.UseVisualStyleBackColor = False
        Me.art25.Visible = False
        '
        'art24
        '
        Me.art24.BackColor = System.Drawing.Color.Gainsboro
        Me.art24.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art24.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art24.Location = New System.Drawing.Point(583, 277)
        Me.art24.Name = "art24"
        Me.art24.Size = New System.Drawing.Size(70, 70)
        Me.art24.TabIndex = 86
        Me.art24.Text = "Button29"
        Me.art24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art24.UseVisualStyleBackColor = False
        Me.art24.Visible = False
        '
        'art23
        '
        Me.art23.BackColor = System.Drawing.Color.Gainsboro
        Me.art23.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art23.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art23.Location = New System.Drawing.Point(512, 277)
        Me.art23.Name = "art23"
        Me.art23.Size = New System.Drawing.Size(70, 70)
        Me.art23.TabIndex = 85
        Me.art23.Text = "Button31"
        Me.art23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art23.UseVisualStyleBackColor = False
        Me.art23.Visible = False
        '
        'art22
        '
        Me.art22.BackColor = System.Drawing.Color.Gainsboro
        Me.art22.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art22.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art22.Location = New System.Drawing.Point(441, 277)
        Me.art22.Name = "art22"
        Me.art22.Size = New System.Drawing.Size(70, 70)
        Me.art22.TabIndex = 84
        Me.art22.Text = "Button32"
        Me.art22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art22.UseVisualStyleBackColor = False
        Me.art22.Visible = False
        '
        'art21
        '
        Me.art21.BackColor = System.Drawing.Color.Gainsboro
        Me.art21.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art21.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art21.Location = New System.Drawing.Point(370, 277)
        Me.art21.Name = "art21"
        Me.art21.Size = New System.Drawing.Size(70, 70)
        Me.art21.TabIndex = 83
        Me.art21.Text = "Button33"
        Me.art21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art21.UseVisualStyleBackColor = False
        Me.art21.Visible = False
        '
        'art20
        '
        Me.art20.BackColor = System.Drawing.Color.Gainsboro
        Me.art20.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art20.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art20.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art20.Location = New System.Drawing.Point(299, 277)
        Me.art20.Name = "art20"
        Me.art20.Size = New System.Drawing.Size(70, 70)
        Me.art20.TabIndex = 82
        Me.art20.Text = "Button2"
        Me.art20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art20.UseVisualStyleBackColor = False
        Me.art20.Visible = False
        '
        'art38
        '
        Me.art38.BackColor = System.Drawing.Color.Gainsboro
        Me.art38.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art38.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art38.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art38.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art38.Location = New System.Drawing.Point(867, 349)
        Me.art38.Name = "art38"
        Me.art38.Size = New System.Drawing.Size(70, 70)
        Me.art38.TabIndex = 99
        Me.art38.Text = "Button35"
        Me.art38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art38.UseVisualStyleBackColor = False
        Me.art38.Visible = False
        '
        'art37
        '
        Me.art37.BackColor = System.Drawing.Color.Gainsboro
        Me.art37.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art37.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art37.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art37.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art37.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art37.Location = New System.Drawing.Point(796, 349)
        Me.art37.Name = "art37"
        Me.art37.Size = New System.Drawing.Size(70, 70)
        Me.art37.TabIndex = 98
        Me.art37.Text = "Button36"
        Me.art37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art37.UseVisualStyleBackColor = False
        Me.art37.Visible = False
        '
        'art36
        '
        Me.art36.BackColor = System.Drawing.Color.Gainsboro
        Me.art36.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art36.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art36.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art36.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art36.Location = New System.Drawing.Point(725, 349)
        Me.art36.Name = "art36"
        Me.art36.Size = New System.Drawing.Size(70, 70)
        Me.art36.TabIndex = 97
        Me.art36.Text = "Button37"
        Me.art36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art36.UseVisualStyleBackColor = False
        Me.art36.Visible = False
        '
        'art35
        '
        Me.art35.BackColor = System.Drawing.Color.Gainsboro
        Me.art35.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art35.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art35.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art35.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art35.Location = New System.Drawing.Point(654, 349)
        Me.art35.Name = "art35"
        Me.art35.Size = New System.Drawing.Size(70, 70)
        Me.art35.TabIndex = 96
        Me.art35.Text = "Button57"
        Me.art35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art35.UseVisualStyleBackColor = False
        Me.art35.Visible = False
        '
        'art34
        '
        Me.art34.BackColor = System.Drawing.Color.Gainsboro
        Me.art34.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art34.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art34.Location = New System.Drawing.Point(583, 349)
        Me.art34.Name = "art34"
        Me.art34.Size = New System.Drawing.Size(70, 70)
        Me.art34.TabIndex = 95
        Me.art34.Text = "Button58"
        Me.art34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art34.UseVisualStyleBackColor = False
        Me.art34.Visible = False
        '
        'art33
        '
        Me.art33.BackColor = System.Drawing.Color.Gainsboro
        Me.art33.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art33.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art33.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art33.Location = New System.Drawing.Point(512, 349)
        Me.art33.Name = "art33"
        Me.art33.Size = New System.Drawing.Size(70, 70)
        Me.art33.TabIndex = 94
        Me.art33.Text = "Button59"
        Me.art33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art33.UseVisualStyleBackColor = False
        Me.art33.Visible = False
        '
        'art32
        '
        Me.art32.BackColor = System.Drawing.Color.Gainsboro
        Me.art32.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art32.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art32.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art32.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art32.Location = New System.Drawing.Point(441, 349)
        Me.art32.Name = "art32"
        Me.art32.Size = New System.Drawing.Size(70, 70)
        Me.art32.TabIndex = 93
        Me.art32.Text = "Button60"
        Me.art32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art32.UseVisualStyleBackColor = False
        Me.art32.Visible = False
        '
        'art31
        '
        Me.art31.BackColor = System.Drawing.Color.Gainsboro
        Me.art31.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art31.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art31.Location = New System.Drawing.Point(370, 349)
        Me.art31.Name = "art31"
        Me.art31.Size = New System.Drawing.Size(70, 70)
        Me.art31.TabIndex = 92
        Me.art31.Text = "Button61"
        Me.art31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art31.UseVisualStyleBackColor = False
        Me.art31.Visible = False
        '
        'art30
        '
        Me.art30.BackColor = System.Drawing.Color.Gainsboro
        Me.art30.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art30.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art30.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art30.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art30.Location = New System.Drawing.Point(299, 349)
        Me.art30.Name = "art30"
        Me.art30.Size = New System.Drawing.Size(70, 70)
        Me.art30.TabIndex = 91
        Me.art30.Text = "Button2"
        Me.art30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art30.UseVisualStyleBackColor = False
        Me.art30.Visible = False
        '
        'art39
        '
        Me.art39.BackColor = System.Drawing.Color.Gainsboro
        Me.art39.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art39.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art39.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art39.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art39.Location = New System.Drawing.Point(938, 349)
        Me.art39.Name = "art39"
        Me.art39.Size = New System.Drawing.Size(70, 70)
        Me.art39.TabIndex = 102
        Me.art39.Text = "Button63"
        Me.art39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art39.UseVisualStyleBackColor = False
        Me.art39.Visible = False
        '
        'art29
        '
        Me.art29.BackColor = System.Drawing.Color.Gainsboro
        Me.art29.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art29.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art29.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art29.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art29.Location = New System.Drawing.Point(938, 277)
        Me.art29.Name = "art29"
        Me.art29.Size = New System.Drawing.Size(70, 70)
        Me.art29.TabIndex = 101
        Me.art29.Text = "Button64"
        Me.art29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art29.UseVisualStyleBackColor = False
        Me.art29.Visible = False
        '
        'art19
        '
        Me.art19.BackColor = System.Drawing.Color.Gainsboro
        Me.art19.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.art19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.art19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.art19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.art19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art19.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art19.Location = New System.Drawing.Point(938, 205)
        Me.art19.Name = "art19"
        Me.art19.Size = New System.Drawing.Size(70, 70)
        Me.art19.TabIndex = 100
        Me.art19.Text = "Button65"
        Me.art19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art19.UseVisualStyleBackColor = False
        Me.art19.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(930, 107)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(40, 20)
        Me.TextBox5.TabIndex = 105
        Me.TextBox5.Text = "Pag"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(930, 3)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(40, 20)
        Me.TextBox6.TabIndex = 106
        Me.TextBox6.Text = "Pag"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Npagfam
        '
        Me.Npagfam.Location = New System.Drawing.Point(975, 3)
        Me.Npagfam.Name = "Npagfam"
        Me.Npagfam.Size = New System.Drawing.Size(25, 20)
        Me.Npagfam.TabIndex = 108
        Me.Npagfam.Text = "1"
        Me.Npagfam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Npagart
        '
        Me.Npagart.Location = New System.Drawing.Point(977, 107)
        Me.Npagart.Name = "Npagart"
        Me.Npagart.Size = New System.Drawing.Size(25, 20)
        Me.Npagart.TabIndex = 109
        Me.Npagart.Text = "1"
        Me.Npagart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'idfam1
        '
        Me.idfam1.AutoSize = True
        Me.idfam1.Location = New System.Drawing.Point(302, 7)
        Me.idfam1.Name = "idfam1"
        Me.idfam1.Size = New System.Drawing.Size(0, 13)
        Me.idfam1.TabIndex = 110
        '
        'idfam2
        '
        Me.idfam2.AutoSize = True
        Me.idfam2.Location = New System.Drawing.Point(380, 6)
        Me.idfam2.Name = "idfam2"
        Me.idfam2.Size = New System.Drawing.Size(0, 13)
        Me.idfam2.TabIndex = 111
        '
        'idfam3
        '
        Me.idfam3.AutoSize = True
        Me.idfam3.Location = New System.Drawing.Point(454, 6)
        Me.idfam3.Name = "idfam3"
        Me.idfam3.Size = New System.Drawing.Size(0, 13)
        Me.idfam3.TabIndex = 112
        '
        'idfam4
        '
        Me.idfam4.AutoSize = True
        Me.idfam4.Location = New System.Drawing.Point(529, 7)
        Me.idfam4.Name = "idfam4"
        Me.idfam4.Size = New System.Drawing.Size(0, 13)
        Me.idfam4.TabIndex = 113
        '
        'idfam5
        '
        Me.idfam5.AutoSize = True
        Me.idfam5.Location = New System.Drawing.Point(626, 7)
        Me.idfam5.Name = "idfam5"
        Me.idfam5.Size = New System.Drawing.Size(0, 13)
        Me.idfam5.TabIndex = 114
        '
        'idfam6
        '
        Me.idfam6.AutoSize = True
        Me.idfam6.Location = New System.Drawing.Point(690, 6)
        Me.idfam6.Name = "idfam6"
        Me.idfam6.Size = New System.Drawing.Size(0, 13)
        Me.idfam6.TabIndex = 115
        '
        'idfam7
        '
        Me.idfam7.AutoSize = True
        Me.idfam7.Location = New System.Drawing.Point(760, 7)
        Me.idfam7.Name = "idfam7"
        Me.idfam7.Size = New System.Drawing.Size(0, 13)
        Me.idfam7.TabIndex = 116
        '
        'idfam8
        '
        Me.idfam8.AutoSize = True
        Me.idfam8.Location = New System.Drawing.Point(820, 6)
        Me.idfam8.Name = "idfam8"
        Me.idfam8.Size = New System.Drawing.Size(0, 13)
        Me.idfam8.TabIndex = 117
        '
        'idfam9
        '
        Me.idfam9.AutoSize = True
        Me.idfam9.Location = New System.Drawing.Point(877, 7)
        Me.idfam9.Name = "idfam9"
        Me.idfam9.Size = New System.Drawing.Size(0, 13)
        Me.idfam9.TabIndex = 118
        '
        'idart1
        '
        Me.idart1.AutoSize = True
        Me.idart1.Location = New System.Drawing.Point(263, 117)
        Me.idart1.Name = "idart1"
        Me.idart1.Size = New System.Drawing.Size(39, 13)
        Me.idart1.TabIndex = 119
        Me.idart1.Text = "Label2"
        Me.idart1.Visible = False
        '
        'idart2
        '
        Me.idart2.AutoSize = True
        Me.idart2.Location = New System.Drawing.Point(341, 117)
        Me.idart2.Name = "idart2"
        Me.idart2.Size = New System.Drawing.Size(39, 13)
        Me.idart2.TabIndex = 120
        Me.idart2.Text = "Label2"
        Me.idart2.Visible = False
        '
        'idart3
        '
        Me.idart3.AutoSize = True
        Me.idart3.Location = New System.Drawing.Point(415, 117)
        Me.idart3.Name = "idart3"
        Me.idart3.Size = New System.Drawing.Size(39, 13)
        Me.idart3.TabIndex = 121
        Me.idart3.Text = "Label3"
        Me.idart3.Visible = False
        '
        'idart4
        '
        Me.idart4.AutoSize = True
        Me.idart4.Location = New System.Drawing.Point(490, 117)
        Me.idart4.Name = "idart4"
        Me.idart4.Size = New System.Drawing.Size(39, 13)
        Me.idart4.TabIndex = 122
        Me.idart4.Text = "Label4"
        Me.idart4.Visible = False
        '
        'idart5
        '
        Me.idart5.AutoSize = True
        Me.idart5.Location = New System.Drawing.Point(565, 114)
        Me.idart5.Name = "idart5"
        Me.idart5.Size = New System.Drawing.Size(39, 13)
        Me.idart5.TabIndex = 123
        Me.idart5.Text = "Label5"
        Me.idart5.Visible = False
        '
        'idart6
        '
        Me.idart6.AutoSize = True
        Me.idart6.Location = New System.Drawing.Point(646, 114)
        Me.idart6.Name = "idart6"
        Me.idart6.Size = New System.Drawing.Size(39, 13)
        Me.idart6.TabIndex = 124
        Me.idart6.Text = "Label6"
        Me.idart6.Visible = False
        '
        'idart7
        '
        Me.idart7.AutoSize = True
        Me.idart7.Location = New System.Drawing.Point(716, 114)
        Me.idart7.Name = "idart7"
        Me.idart7.Size = New System.Drawing.Size(39, 13)
        Me.idart7.TabIndex = 125
        Me.idart7.Text = "Label7"
        Me.idart7.Visible = False
        '
        'idart8
        '
        Me.idart8.AutoSize = True
        Me.idart8.Location = New System.Drawing.Point(799, 117)
        Me.idart8.Name = "idart8"
        Me.idart8.Size = New System.Drawing.Size(39, 13)
        Me.idart8.TabIndex = 126
        Me.idart8.Text = "Label8"
        Me.idart8.Visible = False
        '
        'idart9
        '
        Me.idart9.AutoSize = True
        Me.idart9.Location = New System.Drawing.Point(877, 117)
        Me.idart9.Name = "idart9"
        Me.idart9.Size = New System.Drawing.Size(39, 13)
        Me.idart9.TabIndex = 127
        Me.idart9.Text = "Label9"
        Me.idart9.Visible = False
        '
        'idart19
        '
        Me.idart19.AutoSize = True
        Me.idart19.Location = New System.Drawing.Point(952, 193)
        Me.idart19.Name = "idart19"
        Me.idart19.Size = New System.Drawing.Size(45, 13)
        Me.idart19.TabIndex = 138
        Me.idart19.Text = "Label11"
        Me.idart19.Visible = False
        '
        'idart18
        '
        Me.idart18.AutoSize = True
        Me.idart18.Location = New System.Drawing.Point(871, 193)
        Me.idart18.Name = "idart18"
        Me.idart18.Size = New System.Drawing.Size(45, 13)
        Me.idart18.TabIndex = 137
        Me.idart18.Text = "Label12"
        Me.idart18.Visible = False
        '
        'idart17
        '
        Me.idart17.AutoSize = True
        Me.idart17.Location = New System.Drawing.Point(785, 193)
        Me.idart17.Name = "idart17"
        Me.idart17.Size = New System.Drawing.Size(45, 13)
        Me.idart17.TabIndex = 136
        Me.idart17.Text = "Label13"
        Me.idart17.Visible = False
        '
        'idart16
        '
        Me.idart16.AutoSize = True
        Me.idart16.Location = New System.Drawing.Point(707, 190)
        Me.idart16.Name = "idart16"
        Me.idart16.Size = New System.Drawing.Size(45, 13)
        Me.idart16.TabIndex = 135
        Me.idart16.Text = "Label14"
        Me.idart16.Visible = False
        '
        'idart15
        '
        Me.idart15.AutoSize = True
        Me.idart15.Location = New System.Drawing.Point(637, 190)
        Me.idart15.Name = "idart15"
        Me.idart15.Size = New System.Drawing.Size(45, 13)
        Me.idart15.TabIndex = 134
        Me.idart15.Text = "Label15"
        Me.idart15.Visible = False
        '
        'idart14
        '
        Me.idart14.AutoSize = True
        Me.idart14.Location = New System.Drawing.Point(588, 190)
        Me.idart14.Name = "idart14"
        Me.idart14.Size = New System.Drawing.Size(45, 13)
        Me.idart14.TabIndex = 133
        Me.idart14.Text = "Label16"
        Me.idart14.Visible = False
        '
        'idart13
        '
        Me.idart13.AutoSize = True
        Me.idart13.Location = New System.Drawing.Point(476, 193)
        Me.idart13.Name = "idart13"
        Me.idart13.Size = New System.Drawing.Size(45, 13)
        Me.idart13.TabIndex = 132
        Me.idart13.Text = "Label17"
        Me.idart13.Visible = False
        '
        'idart12
        '
        Me.idart12.AutoSize = True
        Me.idart12.Location = New System.Drawing.Point(401, 193)
        Me.idart12.Name = "idart12"
        Me.idart12.Size = New System.Drawing.Size(45, 13)
        Me.idart12.TabIndex = 131
        Me.idart12.Text = "Label18"
        Me.idart12.Visible = False
        '
        'idart11
        '
        Me.idart11.AutoSize = True
        Me.idart11.Location = New System.Drawing.Point(327, 193)
        Me.idart11.Name = "idart11"
        Me.idart11.Size = New System.Drawing.Size(45, 13)
        Me.idart11.TabIndex = 130
        Me.idart11.Text = "Label19"
        Me.idart11.Visible = False
        '
        'idart10
        '
        Me.idart10.AutoSize = True
        Me.idart10.Location = New System.Drawing.Point(257, 193)
        Me.idart10.Name = "idart10"
        Me.idart10.Size = New System.Drawing.Size(39, 13)
        Me.idart10.TabIndex = 129
        Me.idart10.Text = "Label2"
        Me.idart10.Visible = False
        '
        'idart29
        '
        Me.idart29.AutoSize = True
        Me.idart29.Location = New System.Drawing.Point(952, 268)
        Me.idart29.Name = "idart29"
        Me.idart29.Size = New System.Drawing.Size(45, 13)
        Me.idart29.TabIndex = 148
        Me.idart29.Text = "Label21"
        Me.idart29.Visible = False
        '
        'idart28
        '
        Me.idart28.AutoSize = True
        Me.idart28.Location = New System.Drawing.Point(871, 268)
        Me.idart28.Name = "idart28"
        Me.idart28.Size = New System.Drawing.Size(45, 13)
        Me.idart28.TabIndex = 147
        Me.idart28.Text = "Label22"
        Me.idart28.Visible = False
        '
        'idart27
        '
        Me.idart27.AutoSize = True
        Me.idart27.Location = New System.Drawing.Point(785, 268)
        Me.idart27.Name = "idart27"
    End Sub

End Class
