<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ult_Acceso_2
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ult_Acceso_2))
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.tipo_e = New System.Windows.Forms.Label()
        Me.fecha_E = New System.Windows.Forms.Label()
        Me.t_e = New System.Windows.Forms.Label()
        Me.datos_e = New System.Windows.Forms.Label()
        Me.usu_e = New System.Windows.Forms.Label()
        Me.foto_e = New System.Windows.Forms.PictureBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.e_i = New System.Windows.Forms.Label()
        Me.e_t = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.af_act = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.af_max = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel9.SuspendLayout()
        CType(Me.foto_e, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.tipo_e)
        Me.Panel9.Controls.Add(Me.fecha_E)
        Me.Panel9.Controls.Add(Me.t_e)
        Me.Panel9.Controls.Add(Me.datos_e)
        Me.Panel9.Controls.Add(Me.usu_e)
        Me.Panel9.Controls.Add(Me.foto_e)
        Me.Panel9.Location = New System.Drawing.Point(1, 41)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(290, 149)
        Me.Panel9.TabIndex = 17
        '
        'tipo_e
        '
        Me.tipo_e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipo_e.ForeColor = System.Drawing.Color.Black
        Me.tipo_e.Location = New System.Drawing.Point(121, 7)
        Me.tipo_e.Name = "tipo_e"
        Me.tipo_e.Size = New System.Drawing.Size(54, 13)
        Me.tipo_e.TabIndex = 294
        Me.tipo_e.Text = "Sin Datos"
        Me.tipo_e.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tipo_e.Visible = False
        '
        'fecha_E
        '
        Me.fecha_E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha_E.ForeColor = System.Drawing.Color.Black
        Me.fecha_E.Location = New System.Drawing.Point(11, 91)
        Me.fecha_E.Name = "fecha_E"
        Me.fecha_E.Size = New System.Drawing.Size(157, 13)
        Me.fecha_E.TabIndex = 293
        Me.fecha_E.Text = "Sin datos"
        Me.fecha_E.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        't_e
        '
        Me.t_e.AutoSize = True
        Me.t_e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_e.ForeColor = System.Drawing.Color.Black
        Me.t_e.Location = New System.Drawing.Point(11, 7)
        Me.t_e.Name = "t_e"
        Me.t_e.Size = New System.Drawing.Size(51, 13)
        Me.t_e.TabIndex = 292
        Me.t_e.Text = "Sin datos"
        '
        'datos_e
        '
        Me.datos_e.BackColor = System.Drawing.Color.Transparent
        Me.datos_e.ForeColor = System.Drawing.Color.Black
        Me.datos_e.Location = New System.Drawing.Point(8, 113)
        Me.datos_e.Name = "datos_e"
        Me.datos_e.Size = New System.Drawing.Size(272, 27)
        Me.datos_e.TabIndex = 291
        Me.datos_e.Text = "Sin Datos"
        Me.datos_e.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'usu_e
        '
        Me.usu_e.BackColor = System.Drawing.Color.Transparent
        Me.usu_e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu_e.ForeColor = System.Drawing.Color.Black
        Me.usu_e.Location = New System.Drawing.Point(8, 28)
        Me.usu_e.Name = "usu_e"
        Me.usu_e.Size = New System.Drawing.Size(162, 42)
        Me.usu_e.TabIndex = 290
        Me.usu_e.Text = "Sin Datos"
        Me.usu_e.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'foto_e
        '
        Me.foto_e.BackColor = System.Drawing.Color.Transparent
        Me.foto_e.Location = New System.Drawing.Point(181, 7)
        Me.foto_e.Name = "foto_e"
        Me.foto_e.Size = New System.Drawing.Size(100, 100)
        Me.foto_e.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.foto_e.TabIndex = 289
        Me.foto_e.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Lavender
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.PictureBox7)
        Me.Panel7.Location = New System.Drawing.Point(284, 19)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(18, 18)
        Me.Panel7.TabIndex = 15
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(14, 14)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 296
        Me.PictureBox7.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Lavender
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.PictureBox6)
        Me.Panel6.Location = New System.Drawing.Point(284, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(18, 18)
        Me.Panel6.TabIndex = 14
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 295
        Me.PictureBox6.TabStop = False
        '
        'e_i
        '
        Me.e_i.AutoSize = True
        Me.e_i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.e_i.ForeColor = System.Drawing.Color.White
        Me.e_i.Location = New System.Drawing.Point(210, 19)
        Me.e_i.Name = "e_i"
        Me.e_i.Size = New System.Drawing.Size(13, 13)
        Me.e_i.TabIndex = 302
        Me.e_i.Text = "0"
        '
        'e_t
        '
        Me.e_t.AutoSize = True
        Me.e_t.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.e_t.ForeColor = System.Drawing.Color.White
        Me.e_t.Location = New System.Drawing.Point(88, 19)
        Me.e_t.Name = "e_t"
        Me.e_t.Size = New System.Drawing.Size(13, 13)
        Me.e_t.TabIndex = 300
        Me.e_t.Text = "0"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(125, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 301
        Me.Label6.Text = "E. Incidencia:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(0, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 17)
        Me.Label8.TabIndex = 299
        Me.Label8.Text = "E. Trabajando:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'af_act
        '
        Me.af_act.AutoSize = True
        Me.af_act.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.af_act.ForeColor = System.Drawing.Color.White
        Me.af_act.Location = New System.Drawing.Point(210, 2)
        Me.af_act.Name = "af_act"
        Me.af_act.Size = New System.Drawing.Size(13, 13)
        Me.af_act.TabIndex = 298
        Me.af_act.Text = "0"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.e_i)
        Me.Panel10.Controls.Add(Me.Label6)
        Me.Panel10.Controls.Add(Me.e_t)
        Me.Panel10.Controls.Add(Me.Label8)
        Me.Panel10.Controls.Add(Me.af_act)
        Me.Panel10.Controls.Add(Me.Label4)
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Controls.Add(Me.af_max)
        Me.Panel10.Controls.Add(Me.Label1)
        Me.Panel10.Location = New System.Drawing.Point(1, 1)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(282, 36)
        Me.Panel10.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(125, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 17)
        Me.Label4.TabIndex = 297
        Me.Label4.Text = "Aforo Actual:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Green
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(258, 1)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(21, 32)
        Me.Panel11.TabIndex = 9
        '
        'af_max
        '
        Me.af_max.AutoSize = True
        Me.af_max.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.af_max.ForeColor = System.Drawing.Color.White
        Me.af_max.Location = New System.Drawing.Point(88, 2)
        Me.af_max.Name = "af_max"
        Me.af_max.Size = New System.Drawing.Size(13, 13)
        Me.af_max.TabIndex = 295
        Me.af_max.Text = "0"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 17)
        Me.Label1.TabIndex = 291
        Me.Label1.Text = "Aforo Maximo:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 3000
        '
        'ult_Acceso_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 197)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(2, 2)
        Me.Name = "ult_Acceso_2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ult_Acceso_2"
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.foto_e, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents tipo_e As System.Windows.Forms.Label
    Friend WithEvents fecha_E As System.Windows.Forms.Label
    Friend WithEvents t_e As System.Windows.Forms.Label
    Friend WithEvents datos_e As System.Windows.Forms.Label
    Friend WithEvents usu_e As System.Windows.Forms.Label
    Friend WithEvents foto_e As System.Windows.Forms.PictureBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents e_i As System.Windows.Forms.Label
    Friend WithEvents e_t As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents af_act As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents af_max As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
