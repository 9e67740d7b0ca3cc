<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Limpieza_de_datos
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
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.l1 = New System.Windows.Forms.Label()
        Me.l2 = New System.Windows.Forms.Label()
        Me.l3 = New System.Windows.Forms.Label()
        Me.l4 = New System.Windows.Forms.Label()
        Me.l5 = New System.Windows.Forms.Label()
        Me.l6 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.l7 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.l8 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.l9 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.l10 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.l11 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.l12 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(12, 14)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(391, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Limpiar y vaciar tabla Tickets"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(12, 45)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(391, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Limpiar y vaciar tabla Arqueos"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(12, 139)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(391, 25)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Limpiar y vaciar tabla usuarios"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Gainsboro
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(12, 170)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(391, 25)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Limpiar y vaciar tabla Articulos"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Gainsboro
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(12, 201)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(391, 25)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Limpiar y vaciar tabla Ingredientes"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Gainsboro
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(181, 401)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Cerrar"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'l1
        '
        Me.l1.AutoSize = True
        Me.l1.ForeColor = System.Drawing.Color.White
        Me.l1.Location = New System.Drawing.Point(420, 26)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(42, 13)
        Me.l1.TabIndex = 6
        Me.l1.Text = "Hecho."
        Me.l1.Visible = False
        '
        'l2
        '
        Me.l2.AutoSize = True
        Me.l2.ForeColor = System.Drawing.Color.White
        Me.l2.Location = New System.Drawing.Point(420, 57)
        Me.l2.Name = "l2"
        Me.l2.Size = New System.Drawing.Size(42, 13)
        Me.l2.TabIndex = 7
        Me.l2.Text = "Hecho."
        Me.l2.Visible = False
        '
        'l3
        '
        Me.l3.AutoSize = True
        Me.l3.ForeColor = System.Drawing.Color.White
        Me.l3.Location = New System.Drawing.Point(420, 151)
        Me.l3.Name = "l3"
        Me.l3.Size = New System.Drawing.Size(42, 13)
        Me.l3.TabIndex = 8
        Me.l3.Text = "Hecho."
        Me.l3.Visible = False
        '
        'l4
        '
        Me.l4.AutoSize = True
        Me.l4.ForeColor = System.Drawing.Color.White
        Me.l4.Location = New System.Drawing.Point(420, 182)
        Me.l4.Name = "l4"
        Me.l4.Size = New System.Drawing.Size(42, 13)
        Me.l4.TabIndex = 9
        Me.l4.Text = "Hecho."
        Me.l4.Visible = False
        '
        'l5
        '
        Me.l5.AutoSize = True
        Me.l5.ForeColor = System.Drawing.Color.White
        Me.l5.Location = New System.Drawing.Point(420, 213)
        Me.l5.Name = "l5"
        Me.l5.Size = New System.Drawing.Size(42, 13)
        Me.l5.TabIndex = 10
        Me.l5.Text = "Hecho."
        Me.l5.Visible = False
        '
        'l6
        '
        Me.l6.AutoSize = True
        Me.l6.ForeColor = System.Drawing.Color.White
        Me.l6.Location = New System.Drawing.Point(420, 244)
        Me.l6.Name = "l6"
        Me.l6.Size = New System.Drawing.Size(42, 13)
        Me.l6.TabIndex = 12
        Me.l6.Text = "Hecho."
        Me.l6.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Gainsboro
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(12, 232)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(391, 25)
        Me.Button7.TabIndex = 11
        Me.Button7.Text = "Limpiar y vaciar tabla Cursos / Abonos Adquiridos"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'l7
        '
        Me.l7.AutoSize = True
        Me.l7.ForeColor = System.Drawing.Color.White
        Me.l7.Location = New System.Drawing.Point(420, 275)
        Me.l7.Name = "l7"
        Me.l7.Size = New System.Drawing.Size(42, 13)
        Me.l7.TabIndex = 14
        Me.l7.Text = "Hecho."
        Me.l7.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Gainsboro
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Location = New System.Drawing.Point(12, 263)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(391, 25)
        Me.Button8.TabIndex = 13
        Me.Button8.Text = "Limpiar y vaciar tabla de Codigos de acceso temporal generados"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'l8
        '
        Me.l8.AutoSize = True
        Me.l8.ForeColor = System.Drawing.Color.White
        Me.l8.Location = New System.Drawing.Point(420, 306)
        Me.l8.Name = "l8"
        Me.l8.Size = New System.Drawing.Size(42, 13)
        Me.l8.TabIndex = 16
        Me.l8.Text = "Hecho."
        Me.l8.Visible = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Gainsboro
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(12, 294)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(391, 25)
        Me.Button9.TabIndex = 15
        Me.Button9.Text = "Limpiar y vaciar tabla de accesos"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'l9
        '
        Me.l9.AutoSize = True
        Me.l9.ForeColor = System.Drawing.Color.White
        Me.l9.Location = New System.Drawing.Point(420, 337)
        Me.l9.Name = "l9"
        Me.l9.Size = New System.Drawing.Size(42, 13)
        Me.l9.TabIndex = 18
        Me.l9.Text = "Hecho."
        Me.l9.Visible = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Gainsboro
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(12, 325)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(391, 25)
        Me.Button10.TabIndex = 17
        Me.Button10.Text = "Limpiar y vaciar tabla de fichajes"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'l10
        '
        Me.l10.AutoSize = True
        Me.l10.ForeColor = System.Drawing.Color.White
        Me.l10.Location = New System.Drawing.Point(420, 368)
        Me.l10.Name = "l10"
        Me.l10.Size = New System.Drawing.Size(42, 13)
        Me.l10.TabIndex = 20
        Me.l10.Text = "Hecho."
        Me.l10.Visible = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Gainsboro
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Location = New System.Drawing.Point(12, 356)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(391, 25)
        Me.Button11.TabIndex = 19
        Me.Button11.Text = "Limpiar y vaciar tabla de incidencias"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'l11
        '
        Me.l11.AutoSize = True
        Me.l11.ForeColor = System.Drawing.Color.White
        Me.l11.Location = New System.Drawing.Point(420, 120)
        Me.l11.Name = "l11"
        Me.l11.Size = New System.Drawing.Size(42, 13)
        Me.l11.TabIndex = 22
        Me.l11.Text = "Hecho."
        Me.l11.Visible = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Gainsboro
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Location = New System.Drawing.Point(12, 108)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(391, 25)
        Me.Button12.TabIndex = 21
        Me.Button12.Text = "Limpiar y vaciar tabla de Facturas"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'l12
        '
        Me.l12.AutoSize = True
        Me.l12.ForeColor = System.Drawing.Color.White
        Me.l12.Location = New System.Drawing.Point(420, 88)
        Me.l12.Name = "l12"
        Me.l12.Size = New System.Drawing.Size(42, 13)
        Me.l12.TabIndex = 24
        Me.l12.Text = "Hecho."
        Me.l12.Visible = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Gainsboro
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Location = New System.Drawing.Point(12, 76)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(391, 25)
        Me.Button13.TabIndex = 23
        Me.Button13.Text = "Limpiar y vaciar tabla de Sesiones"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Limpieza_de_datos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Red
        Me.ClientSize = New System.Drawing.Size(476, 436)
        Me.Controls.Add(Me.l12)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.l11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.l10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.l9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.l8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.l7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.l6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.l5)
        Me.Controls.Add(Me.l4)
        Me.Controls.Add(Me.l3)
        Me.Controls.Add(Me.l2)
        Me.Controls.Add(Me.l1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Limpieza_de_datos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Limpieza de datos del Servidor Principal"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents l1 As System.Windows.Forms.Label
    Friend WithEvents l2 As System.Windows.Forms.Label
    Friend WithEvents l3 As System.Windows.Forms.Label
    Friend WithEvents l4 As System.Windows.Forms.Label
    Friend WithEvents l5 As System.Windows.Forms.Label
    Friend WithEvents l6 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents l7 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents l8 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents l9 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents l10 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents l11 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents l12 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
End Class
