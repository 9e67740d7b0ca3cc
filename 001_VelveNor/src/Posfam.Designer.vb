<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Posfam
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Posfam))
        Me.fam9 = New System.Windows.Forms.Button
        Me.fam8 = New System.Windows.Forms.Button
        Me.fam7 = New System.Windows.Forms.Button
        Me.fam6 = New System.Windows.Forms.Button
        Me.fam5 = New System.Windows.Forms.Button
        Me.fam4 = New System.Windows.Forms.Button
        Me.fam3 = New System.Windows.Forms.Button
        Me.fam2 = New System.Windows.Forms.Button
        Me.sig = New System.Windows.Forms.Button
        Me.ant = New System.Windows.Forms.Button
        Me.fam1 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.pag = New System.Windows.Forms.TextBox
        Me.pos = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.fam9.Location = New System.Drawing.Point(669, 30)
        Me.fam9.Name = "fam9"
        Me.fam9.Size = New System.Drawing.Size(70, 70)
        Me.fam9.TabIndex = 117
        Me.fam9.Text = "Button56"
        Me.fam9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam9.UseVisualStyleBackColor = False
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
        Me.fam8.Location = New System.Drawing.Point(593, 30)
        Me.fam8.Name = "fam8"
        Me.fam8.Size = New System.Drawing.Size(70, 70)
        Me.fam8.TabIndex = 116
        Me.fam8.Text = "Button55"
        Me.fam8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam8.UseVisualStyleBackColor = False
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
        Me.fam7.Location = New System.Drawing.Point(517, 30)
        Me.fam7.Name = "fam7"
        Me.fam7.Size = New System.Drawing.Size(70, 70)
        Me.fam7.TabIndex = 115
        Me.fam7.Text = "Button30"
        Me.fam7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam7.UseVisualStyleBackColor = False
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
        Me.fam6.Location = New System.Drawing.Point(441, 30)
        Me.fam6.Name = "fam6"
        Me.fam6.Size = New System.Drawing.Size(70, 70)
        Me.fam6.TabIndex = 114
        Me.fam6.Text = "Button21"
        Me.fam6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam6.UseVisualStyleBackColor = False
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
        Me.fam5.Location = New System.Drawing.Point(365, 30)
        Me.fam5.Name = "fam5"
        Me.fam5.Size = New System.Drawing.Size(70, 70)
        Me.fam5.TabIndex = 113
        Me.fam5.Text = "Button20"
        Me.fam5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam5.UseVisualStyleBackColor = False
        '
        'fam4
        '
        Me.fam4.BackColor = System.Drawing.Color.Gainsboro
        Me.fam4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam4.Location = New System.Drawing.Point(289, 30)
        Me.fam4.Name = "fam4"
        Me.fam4.Size = New System.Drawing.Size(70, 70)
        Me.fam4.TabIndex = 112
        Me.fam4.Text = "Button12"
        Me.fam4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam4.UseVisualStyleBackColor = False
        '
        'fam3
        '
        Me.fam3.BackColor = System.Drawing.Color.Gainsboro
        Me.fam3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam3.Location = New System.Drawing.Point(213, 30)
        Me.fam3.Name = "fam3"
        Me.fam3.Size = New System.Drawing.Size(70, 70)
        Me.fam3.TabIndex = 111
        Me.fam3.Text = "Button11"
        Me.fam3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam3.UseVisualStyleBackColor = False
        '
        'fam2
        '
        Me.fam2.BackColor = System.Drawing.Color.Gainsboro
        Me.fam2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam2.Location = New System.Drawing.Point(137, 30)
        Me.fam2.Name = "fam2"
        Me.fam2.Size = New System.Drawing.Size(70, 70)
        Me.fam2.TabIndex = 110
        Me.fam2.Text = "Button2"
        Me.fam2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam2.UseVisualStyleBackColor = False
        '
        'sig
        '
        Me.sig.BackColor = System.Drawing.Color.Gainsboro
        Me.sig.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.sig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.sig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.sig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sig.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sig.Image = CType(resources.GetObject("sig.Image"), System.Drawing.Image)
        Me.sig.Text = ">"
        Me.sig.Location = New System.Drawing.Point(745, 30)
        Me.sig.Name = "sig"
        Me.sig.Size = New System.Drawing.Size(35, 70)
        Me.sig.TabIndex = 109
        Me.sig.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.sig.UseVisualStyleBackColor = False
        '
        'ant
        '
        Me.ant.BackColor = System.Drawing.Color.Gainsboro
        Me.ant.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ant.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.ant.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.ant.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ant.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ant.Image = CType(resources.GetObject("ant.Image"), System.Drawing.Image)
        Me.ant.Text = "<"
        Me.ant.Location = New System.Drawing.Point(20, 30)
        Me.ant.Name = "ant"
        Me.ant.Size = New System.Drawing.Size(35, 70)
        Me.ant.TabIndex = 108
        Me.ant.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ant.UseVisualStyleBackColor = False
        '
        'fam1
        '
        Me.fam1.BackColor = System.Drawing.Color.Gainsboro
        Me.fam1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam1.Location = New System.Drawing.Point(61, 30)
        Me.fam1.Name = "fam1"
        Me.fam1.Size = New System.Drawing.Size(70, 70)
        Me.fam1.TabIndex = 107
        Me.fam1.Text = "Button2"
        Me.fam1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam1.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(20, 113)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 28)
        Me.Button1.TabIndex = 120
        Me.Button1.Text = "Aceptar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(688, 114)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(92, 28)
        Me.Button2.TabIndex = 121
        Me.Button2.Text = "Cancelar"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'pag
        '
        Me.pag.Location = New System.Drawing.Point(411, 4)
        Me.pag.Name = "pag"
        Me.pag.Size = New System.Drawing.Size(34, 20)
        Me.pag.TabIndex = 122
        '
        'pos
        '
        Me.pos.Location = New System.Drawing.Point(511, 4)
        Me.pos.Name = "pos"
        Me.pos.Size = New System.Drawing.Size(34, 20)
        Me.pos.TabIndex = 123
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(360, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = "Pagina:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(451, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 125
        Me.Label2.Text = "Posicion:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(567, 113)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(35, 28)
        Me.PictureBox1.TabIndex = 126
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Posfam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(807, 154)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pos)
        Me.Controls.Add(Me.pag)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.fam9)
        Me.Controls.Add(Me.fam8)
        Me.Controls.Add(Me.fam7)
        Me.Controls.Add(Me.fam6)
        Me.Controls.Add(Me.fam5)
        Me.Controls.Add(Me.fam4)
        Me.Controls.Add(Me.fam3)
        Me.Controls.Add(Me.fam2)
        Me.Controls.Add(Me.sig)
        Me.Controls.Add(Me.ant)
        Me.Controls.Add(Me.fam1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Posfam"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Posicion de la Familia"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fam9 As System.Windows.Forms.Button
    Friend WithEvents fam8 As System.Windows.Forms.Button
    Friend WithEvents fam7 As System.Windows.Forms.Button
    Friend WithEvents fam6 As System.Windows.Forms.Button
    Friend WithEvents fam5 As System.Windows.Forms.Button
    Friend WithEvents fam4 As System.Windows.Forms.Button
    Friend WithEvents fam3 As System.Windows.Forms.Button
    Friend WithEvents fam2 As System.Windows.Forms.Button
    Friend WithEvents sig As System.Windows.Forms.Button
    Friend WithEvents ant As System.Windows.Forms.Button
    Friend WithEvents fam1 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents pag As System.Windows.Forms.TextBox
    Friend WithEvents pos As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
