<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class principalTermiplus
   Inherits System.Windows.Forms.Form

   'Form reemplaza a Dispose para limpiar la lista de componentes.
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

   'Requerido por el Diseñador de Windows Forms
   Private components As System.ComponentModel.IContainer

   'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
   'Se puede modificar usando el Diseñador de Windows Forms.  
   'No lo modifique con el editor de código.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Me.Button1 = New System.Windows.Forms.Button()
      Me.Button2 = New System.Windows.Forms.Button()
      Me.Button3 = New System.Windows.Forms.Button()
      Me.Button4 = New System.Windows.Forms.Button()
      Me.Label1 = New System.Windows.Forms.Label()
      Me.bd = New System.Windows.Forms.Label()
      Me.Label2 = New System.Windows.Forms.Label()
      Me.serv = New System.Windows.Forms.Label()
      Me.Label3 = New System.Windows.Forms.Label()
      Me.serv_num = New System.Windows.Forms.Label()
      Me.conn = New System.Windows.Forms.Label()
      Me.PictureBox1 = New System.Windows.Forms.PictureBox()
      CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'Button1
      '
      Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Button1.Location = New System.Drawing.Point(28, 31)
      Me.Button1.Name = "Button1"
      Me.Button1.Size = New System.Drawing.Size(320, 95)
      Me.Button1.TabIndex = 0
      Me.Button1.Text = "Nuevo Fichaje"
      Me.Button1.UseVisualStyleBackColor = True
      '
      'Button2
      '
      Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Button2.Location = New System.Drawing.Point(28, 174)
      Me.Button2.Name = "Button2"
      Me.Button2.Size = New System.Drawing.Size(320, 95)
      Me.Button2.TabIndex = 1
      Me.Button2.Text = "Nueva Incidencia"
      Me.Button2.UseVisualStyleBackColor = True
      '
      'Button3
      '
      Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Button3.Location = New System.Drawing.Point(28, 317)
      Me.Button3.Name = "Button3"
      Me.Button3.Size = New System.Drawing.Size(320, 95)
      Me.Button3.TabIndex = 2
      Me.Button3.Text = "Abrir Puerta"
      Me.Button3.UseVisualStyleBackColor = True
      '
      'Button4
      '
      Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Button4.Location = New System.Drawing.Point(28, 463)
      Me.Button4.Name = "Button4"
      Me.Button4.Size = New System.Drawing.Size(320, 95)
      Me.Button4.TabIndex = 3
      Me.Button4.Text = "Login"
      Me.Button4.UseVisualStyleBackColor = True
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.BackColor = System.Drawing.Color.Transparent
      Me.Label1.Location = New System.Drawing.Point(852, 9)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(25, 13)
      Me.Label1.TabIndex = 4
      Me.Label1.Text = "BD:"
      '
      'bd
      '
      Me.bd.AutoSize = True
      Me.bd.BackColor = System.Drawing.Color.Transparent
      Me.bd.Location = New System.Drawing.Point(901, 9)
      Me.bd.Name = "bd"
      Me.bd.Size = New System.Drawing.Size(25, 13)
      Me.bd.TabIndex = 5
      Me.bd.Text = "BD:"
      '
      'Label2
      '
      Me.Label2.AutoSize = True
      Me.Label2.BackColor = System.Drawing.Color.Transparent
      Me.Label2.Location = New System.Drawing.Point(852, 31)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(49, 13)
      Me.Label2.TabIndex = 6
      Me.Label2.Text = "Servidor:"
      '
      'serv
      '
      Me.serv.AutoSize = True
      Me.serv.BackColor = System.Drawing.Color.Transparent
      Me.serv.Location = New System.Drawing.Point(901, 31)
      Me.serv.Name = "serv"
      Me.serv.Size = New System.Drawing.Size(29, 13)
      Me.serv.TabIndex = 7
      Me.serv.Text = "Serv"
      '
      'Label3
      '
      Me.Label3.AutoSize = True
      Me.Label3.BackColor = System.Drawing.Color.Transparent
      Me.Label3.Location = New System.Drawing.Point(852, 54)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(43, 13)
      Me.Label3.TabIndex = 8
      Me.Label3.Text = "Estado:"
      '
      'serv_num
      '
      Me.serv_num.AutoSize = True
      Me.serv_num.BackColor = System.Drawing.Color.Transparent
      Me.serv_num.ForeColor = System.Drawing.Color.Red
      Me.serv_num.Location = New System.Drawing.Point(901, 54)
      Me.serv_num.Name = "serv_num"
      Me.serv_num.Size = New System.Drawing.Size(77, 13)
      Me.serv_num.TabIndex = 9
      Me.serv_num.Text = "Desconectado"
      '
      'conn
      '
      Me.conn.AutoSize = True
      Me.conn.BackColor = System.Drawing.Color.Transparent
      Me.conn.Location = New System.Drawing.Point(999, 54)
      Me.conn.Name = "conn"
      Me.conn.Size = New System.Drawing.Size(13, 13)
      Me.conn.TabIndex = 10
      Me.conn.Text = "1"
      '
      'PictureBox1
      '
      Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
      Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.PictureBox1.Image = My.Resources.Resources.termiplus_logo
      Me.PictureBox1.InitialImage = Nothing
      Me.PictureBox1.Location = New System.Drawing.Point(802, 524)
      Me.PictureBox1.Name = "PictureBox1"
      Me.PictureBox1.Size = New System.Drawing.Size(210, 64)
      Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
      Me.PictureBox1.TabIndex = 11
      Me.PictureBox1.TabStop = False
      '
      'principalTermiplus
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.White
      Me.BackgroundImage = My.Resources.Resources.n_pant_transpa_aplle_nuevo_fondo
      Me.ClientSize = New System.Drawing.Size(1024, 600)
      Me.Controls.Add(Me.PictureBox1)
      Me.Controls.Add(Me.conn)
      Me.Controls.Add(Me.serv_num)
      Me.Controls.Add(Me.Label3)
      Me.Controls.Add(Me.serv)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.bd)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.Button4)
      Me.Controls.Add(Me.Button3)
      Me.Controls.Add(Me.Button2)
      Me.Controls.Add(Me.Button1)
      Me.DoubleBuffered = True
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
      Me.Name = "principalTermiplus"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "principalTermiplus"
      Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
      CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents Button1 As System.Windows.Forms.Button
   Friend WithEvents Button2 As System.Windows.Forms.Button
   Friend WithEvents Button3 As System.Windows.Forms.Button
   Friend WithEvents Button4 As System.Windows.Forms.Button
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents bd As System.Windows.Forms.Label
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents serv As System.Windows.Forms.Label
   Friend WithEvents Label3 As System.Windows.Forms.Label
   Friend WithEvents serv_num As System.Windows.Forms.Label
   Friend WithEvents conn As System.Windows.Forms.Label
   Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
