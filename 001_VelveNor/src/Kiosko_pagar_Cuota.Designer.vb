<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kiosko_pagar_Cuota
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.id_curso = New System.Windows.Forms.Label()
        Me.desc_curso = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dias = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fechalistados1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.fechalistados2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PC1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.n_puerta = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cod_calenda_horario = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(20, 20)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(360, 400)
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 430)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.Text = "0"
        Me.Label2.AutoSize = False
        Me.Label2.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(20, 460)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(360, 60)
        Me.Button1.Text = "Mas"
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.id_curso)
        Me.GroupBox1.Controls.Add(Me.desc_curso)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dias)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.fechalistados1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.fechalistados2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.PC1)
        Me.GroupBox1.Location = New System.Drawing.Point(400, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 300)
        Me.GroupBox1.Text = "Curso / Abono"
        Me.GroupBox1.Visible = False
        '
        'id_curso
        '
        Me.id_curso.Location = New System.Drawing.Point(10, 30)
        Me.id_curso.Name = "id_curso"
        Me.id_curso.Size = New System.Drawing.Size(60, 25)
        Me.id_curso.Text = "-"
        Me.id_curso.AutoSize = False
        '
        'desc_curso
        '
        Me.desc_curso.Location = New System.Drawing.Point(80, 30)
        Me.desc_curso.Name = "desc_curso"
        Me.desc_curso.Size = New System.Drawing.Size(290, 25)
        Me.desc_curso.Text = "-"
        Me.desc_curso.AutoSize = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 25)
        Me.Label3.Text = "Dias"
        Me.Label3.AutoSize = False
        '
        'dias
        '
        Me.dias.Location = New System.Drawing.Point(120, 70)
        Me.dias.Name = "dias"
        Me.dias.Size = New System.Drawing.Size(100, 25)
        Me.dias.Text = "0"
        Me.dias.AutoSize = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 25)
        Me.Label4.Text = "Desde"
        Me.Label4.AutoSize = False
        '
        'fechalistados1
        '
        Me.fechalistados1.Location = New System.Drawing.Point(120, 110)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Size = New System.Drawing.Size(150, 25)
        Me.fechalistados1.Text = ""
        Me.fechalistados1.AutoSize = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 25)
        Me.Label5.Text = "Hasta"
        Me.Label5.AutoSize = False
        '
        'fechalistados2
        '
        Me.fechalistados2.Location = New System.Drawing.Point(120, 150)
        Me.fechalistados2.Name = "fechalistados2"
        Me.fechalistados2.Size = New System.Drawing.Size(150, 25)
        Me.fechalistados2.Text = ""
        Me.fechalistados2.AutoSize = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 25)
        Me.Label6.Text = "Precio"
        Me.Label6.AutoSize = False
        '
        'PC1
        '
        Me.PC1.Location = New System.Drawing.Point(120, 190)
        Me.PC1.Name = "PC1"
        Me.PC1.Size = New System.Drawing.Size(150, 25)
        Me.PC1.Text = "0"
        Me.PC1.AutoSize = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.n_puerta)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cod_calenda_horario)
        Me.GroupBox2.Location = New System.Drawing.Point(400, 330)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(380, 90)
        Me.GroupBox2.Text = "Activa permiso"
        Me.GroupBox2.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 25)
        Me.Label7.Text = "Puerta"
        Me.Label7.AutoSize = False
        '
        'n_puerta
        '
        Me.n_puerta.Location = New System.Drawing.Point(120, 25)
        Me.n_puerta.Name = "n_puerta"
        Me.n_puerta.Size = New System.Drawing.Size(100, 25)
        Me.n_puerta.Text = "0"
        Me.n_puerta.AutoSize = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 25)
        Me.Label8.Text = "Calendario"
        Me.Label8.AutoSize = False
        '
        'cod_calenda_horario
        '
        Me.cod_calenda_horario.Location = New System.Drawing.Point(120, 55)
        Me.cod_calenda_horario.Name = "cod_calenda_horario"
        Me.cod_calenda_horario.Size = New System.Drawing.Size(100, 25)
        Me.cod_calenda_horario.Text = "0"
        Me.cod_calenda_horario.AutoSize = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(400, 440)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(180, 80)
        Me.Button3.Text = "Pagar"
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(600, 440)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(180, 80)
        Me.Button4.Text = "Atras"
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Kiosko_pagar_Cuota
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "Kiosko_pagar_Cuota"
        Me.Text = "Pagar Cuota"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents id_curso As System.Windows.Forms.Label
    Friend WithEvents desc_curso As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dias As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fechalistados1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents fechalistados2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PC1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents n_puerta As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cod_calenda_horario As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
