<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Apuntar_usuario_acurso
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
        Me.MC1 = New System.Windows.Forms.MonthCalendar()
        Me.domiciliacion = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dias = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PAGADO = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.desc_curso = New System.Windows.Forms.Label()
        Me.id_Curso = New System.Windows.Forms.Label()
        Me.RENOVAR = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CURSO = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pc1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pagad = New System.Windows.Forms.MonthCalendar()
        Me.fechalistados2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fechalistados1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.N_puerta_2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cod_Cal_hor = New System.Windows.Forms.Label()
        Me.N_puerta = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cod = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.apellidos = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nombre = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MC1
        '
        Me.MC1.Location = New System.Drawing.Point(537, 69)
        Me.MC1.Name = "MC1"
        Me.MC1.TabIndex = 144
        Me.MC1.Visible = False
        '
        'domiciliacion
        '
        Me.domiciliacion.AutoSize = True
        Me.domiciliacion.BackColor = System.Drawing.Color.Transparent
        Me.domiciliacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.domiciliacion.ForeColor = System.Drawing.Color.Black
        Me.domiciliacion.Location = New System.Drawing.Point(160, 124)
        Me.domiciliacion.Name = "domiciliacion"
        Me.domiciliacion.Size = New System.Drawing.Size(88, 17)
        Me.domiciliacion.TabIndex = 164
        Me.domiciliacion.Text = "Domiciliación"
        Me.domiciliacion.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(448, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 162
        Me.Label6.Text = "Dias"
        '
        'dias
        '
        Me.dias.Location = New System.Drawing.Point(486, 47)
        Me.dias.Name = "dias"
        Me.dias.Size = New System.Drawing.Size(34, 20)
        Me.dias.TabIndex = 161
        Me.dias.Text = "0"
        Me.dias.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(9, 149)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(239, 26)
        Me.Button3.TabIndex = 160
        Me.Button3.Text = "Crear Nuevo Tipo de Curso"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'PAGADO
        '
        Me.PAGADO.AutoSize = True
        Me.PAGADO.BackColor = System.Drawing.Color.Transparent
        Me.PAGADO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PAGADO.ForeColor = System.Drawing.Color.Black
        Me.PAGADO.Location = New System.Drawing.Point(87, 123)
        Me.PAGADO.Name = "PAGADO"
        Me.PAGADO.Size = New System.Drawing.Size(63, 17)
        Me.PAGADO.TabIndex = 159
        Me.PAGADO.Text = "Pagado"
        Me.PAGADO.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(368, 181)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(145, 44)
        Me.Button2.TabIndex = 158
        Me.Button2.Text = "Cancelar"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'desc_curso
        '
        Me.desc_curso.AutoSize = True
        Me.desc_curso.BackColor = System.Drawing.Color.Transparent
        Me.desc_curso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_curso.ForeColor = System.Drawing.Color.Black
        Me.desc_curso.Location = New System.Drawing.Point(102, 76)
        Me.desc_curso.Name = "desc_curso"
        Me.desc_curso.Size = New System.Drawing.Size(10, 13)
        Me.desc_curso.TabIndex = 157
        Me.desc_curso.Text = "-"
        '
        'id_Curso
        '
        Me.id_Curso.AutoSize = True
        Me.id_Curso.BackColor = System.Drawing.Color.Transparent
        Me.id_Curso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.id_Curso.ForeColor = System.Drawing.Color.Black
        Me.id_Curso.Location = New System.Drawing.Point(59, 76)
        Me.id_Curso.Name = "id_Curso"
        Me.id_Curso.Size = New System.Drawing.Size(10, 13)
        Me.id_Curso.TabIndex = 156
        Me.id_Curso.Text = "-"
        '
        'RENOVAR
        '
        Me.RENOVAR.AutoSize = True
        Me.RENOVAR.BackColor = System.Drawing.Color.Transparent
        Me.RENOVAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RENOVAR.ForeColor = System.Drawing.Color.Black
        Me.RENOVAR.Location = New System.Drawing.Point(11, 123)
        Me.RENOVAR.Name = "RENOVAR"
        Me.RENOVAR.Size = New System.Drawing.Size(70, 17)
        Me.RENOVAR.TabIndex = 155
        Me.RENOVAR.Text = "Renovar "
        Me.RENOVAR.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(10, 181)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(238, 44)
        Me.Button1.TabIndex = 154
        Me.Button1.Text = "Apuntar a Curso y Cobrar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CURSO
        '
        Me.CURSO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CURSO.FormattingEnabled = True
        Me.CURSO.Location = New System.Drawing.Point(62, 46)
        Me.CURSO.Name = "CURSO"
        Me.CURSO.Size = New System.Drawing.Size(365, 21)
        Me.CURSO.TabIndex = 153
        Me.CURSO.Text = "Seleccionar Curso"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 152
        Me.Label8.Text = "Curso"
        '
        'pc1
        '
        Me.pc1.Location = New System.Drawing.Point(62, 96)
        Me.pc1.Name = "pc1"
        Me.pc1.Size = New System.Drawing.Size(50, 20)
        Me.pc1.TabIndex = 151
        Me.pc1.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(9, 99)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 150
        Me.Label10.Text = "Precio"
        '
        'pagad
        '
        Me.pagad.Location = New System.Drawing.Point(738, 69)
        Me.pagad.Name = "pagad"
        Me.pagad.TabIndex = 149
        Me.pagad.Visible = False
        '
        'fechalistados2
        '
        Me.fechalistados2.Location = New System.Drawing.Point(793, 47)
        Me.fechalistados2.Name = "fechalistados2"
        Me.fechalistados2.Size = New System.Drawing.Size(93, 20)
        Me.fechalistados2.TabIndex = 148
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(732, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 147
        Me.Label1.Text = "Hasta dia"
        '
        'fechalistados1
        '
        Me.fechalistados1.Location = New System.Drawing.Point(611, 47)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Size = New System.Drawing.Size(93, 20)
        Me.fechalistados1.TabIndex = 146
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(546, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 145
        Me.Label2.Text = "Desde dia"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.N_puerta_2)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cod_Cal_hor)
        Me.GroupBox1.Controls.Add(Me.N_puerta)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(263, 95)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 80)
        Me.GroupBox1.TabIndex = 163
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Activa Permiso Automaticamente a:"
        Me.GroupBox1.Visible = False
        '
        'N_puerta_2
        '
        Me.N_puerta_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_puerta_2.Location = New System.Drawing.Point(74, 39)
        Me.N_puerta_2.Name = "N_puerta_2"
        Me.N_puerta_2.Size = New System.Drawing.Size(41, 13)
        Me.N_puerta_2.TabIndex = 6
        Me.N_puerta_2.Text = "0"
        Me.N_puerta_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Puerta aux.:"
        '
        'cod_Cal_hor
        '
        Me.cod_Cal_hor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cod_Cal_hor.Location = New System.Drawing.Point(139, 60)
        Me.cod_Cal_hor.Name = "cod_Cal_hor"
        Me.cod_Cal_hor.Size = New System.Drawing.Size(105, 13)
        Me.cod_Cal_hor.TabIndex = 4
        Me.cod_Cal_hor.Text = "0001"
        Me.cod_Cal_hor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'N_puerta
        '
        Me.N_puerta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_puerta.Location = New System.Drawing.Point(74, 19)
        Me.N_puerta.Name = "N_puerta"
        Me.N_puerta.Size = New System.Drawing.Size(41, 13)
        Me.N_puerta.TabIndex = 3
        Me.N_puerta.Text = "1"
        Me.N_puerta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(141, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Codigo Calendario / Horario:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Puerta:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(6, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 170
        Me.Label11.Text = "Codigo"
        '
        'cod
        '
        Me.cod.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cod.Location = New System.Drawing.Point(62, 12)
        Me.cod.Name = "cod"
        Me.cod.Size = New System.Drawing.Size(46, 23)
        Me.cod.TabIndex = 169
        Me.cod.Text = "0"
        Me.cod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(464, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 168
        Me.Label4.Text = "Apellidos"
        '
        'apellidos
        '
        Me.apellidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apellidos.Location = New System.Drawing.Point(526, 12)
        Me.apellidos.Name = "apellidos"
        Me.apellidos.Size = New System.Drawing.Size(404, 23)
        Me.apellidos.TabIndex = 167
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(141, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 166
        Me.Label3.Text = "Nombre"
        '
        'nombre
        '
        Me.nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nombre.Location = New System.Drawing.Point(191, 12)
        Me.nombre.Name = "nombre"
        Me.nombre.Size = New System.Drawing.Size(252, 23)
        Me.nombre.TabIndex = 165
        '
        'Apuntar_usuario_acurso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(941, 241)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.apellidos)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nombre)
        Me.Controls.Add(Me.MC1)
        Me.Controls.Add(Me.domiciliacion)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dias)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PAGADO)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.desc_curso)
        Me.Controls.Add(Me.id_Curso)
        Me.Controls.Add(Me.RENOVAR)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CURSO)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.pc1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.pagad)
        Me.Controls.Add(Me.fechalistados2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fechalistados1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Apuntar_usuario_acurso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Apuntar usuario a curso o abono"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MC1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents domiciliacion As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dias As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PAGADO As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents desc_curso As System.Windows.Forms.Label
    Friend WithEvents id_Curso As System.Windows.Forms.Label
    Friend WithEvents RENOVAR As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CURSO As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pc1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pagad As System.Windows.Forms.MonthCalendar
    Friend WithEvents fechalistados2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents N_puerta_2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cod_Cal_hor As System.Windows.Forms.Label
    Friend WithEvents N_puerta As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents apellidos As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nombre As System.Windows.Forms.TextBox
End Class
