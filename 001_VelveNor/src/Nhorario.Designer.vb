<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Nhorario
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ali = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.hentr1_0 = New System.Windows.Forms.TextBox()
        Me.hsal1_0 = New System.Windows.Forms.TextBox()
        Me.hentr2_0 = New System.Windows.Forms.TextBox()
        Me.hsal2_0 = New System.Windows.Forms.TextBox()
        Me.labo_0 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.hentr1_1 = New System.Windows.Forms.TextBox()
        Me.hsal1_1 = New System.Windows.Forms.TextBox()
        Me.hentr2_1 = New System.Windows.Forms.TextBox()
        Me.hsal2_1 = New System.Windows.Forms.TextBox()
        Me.labo_1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.hentr1_2 = New System.Windows.Forms.TextBox()
        Me.hsal1_2 = New System.Windows.Forms.TextBox()
        Me.hentr2_2 = New System.Windows.Forms.TextBox()
        Me.hsal2_2 = New System.Windows.Forms.TextBox()
        Me.labo_2 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.hentr1_3 = New System.Windows.Forms.TextBox()
        Me.hsal1_3 = New System.Windows.Forms.TextBox()
        Me.hentr2_3 = New System.Windows.Forms.TextBox()
        Me.hsal2_3 = New System.Windows.Forms.TextBox()
        Me.labo_3 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.hentr1_4 = New System.Windows.Forms.TextBox()
        Me.hsal1_4 = New System.Windows.Forms.TextBox()
        Me.hentr2_4 = New System.Windows.Forms.TextBox()
        Me.hsal2_4 = New System.Windows.Forms.TextBox()
        Me.labo_4 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.hentr1_5 = New System.Windows.Forms.TextBox()
        Me.hsal1_5 = New System.Windows.Forms.TextBox()
        Me.hentr2_5 = New System.Windows.Forms.TextBox()
        Me.hsal2_5 = New System.Windows.Forms.TextBox()
        Me.labo_5 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.hentr1_6 = New System.Windows.Forms.TextBox()
        Me.hsal1_6 = New System.Windows.Forms.TextBox()
        Me.hentr2_6 = New System.Windows.Forms.TextBox()
        Me.hsal2_6 = New System.Windows.Forms.TextBox()
        Me.labo_6 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LabelEntrada1 = New System.Windows.Forms.Label()
        Me.LabelSalida1 = New System.Windows.Forms.Label()
        Me.LabelEntrada2 = New System.Windows.Forms.Label()
        Me.LabelSalida2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.LabelSalida2.AutoSize = True
        Me.LabelSalida2.Location = New System.Drawing.Point(310, 68)
        Me.LabelSalida2.Name = "LabelSalida2"
        Me.LabelSalida2.Text = "Salida 2"
        Me.Controls.Add(Me.LabelSalida2)
        Me.LabelEntrada2.AutoSize = True
        Me.LabelEntrada2.Location = New System.Drawing.Point(230, 68)
        Me.LabelEntrada2.Name = "LabelEntrada2"
        Me.LabelEntrada2.Text = "Entrada 2"
        Me.Controls.Add(Me.LabelEntrada2)
        Me.LabelSalida1.AutoSize = True
        Me.LabelSalida1.Location = New System.Drawing.Point(150, 68)
        Me.LabelSalida1.Name = "LabelSalida1"
        Me.LabelSalida1.Text = "Salida 1"
        Me.Controls.Add(Me.LabelSalida1)
        Me.LabelEntrada1.AutoSize = True
        Me.LabelEntrada1.Location = New System.Drawing.Point(70, 68)
        Me.LabelEntrada1.Name = "LabelEntrada1"
        Me.LabelEntrada1.Text = "Entrada 1"
        Me.Controls.Add(Me.LabelEntrada1)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 39)
        Me.Label1.Size = New System.Drawing.Size(380, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Alias"
        '
        'ali
        '
        Me.ali.Location = New System.Drawing.Point(70, 36)
        Me.ali.Size = New System.Drawing.Size(200, 22)
        Me.ali.Name = "ali"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 91)
        Me.Label2.Size = New System.Drawing.Size(50, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "L"
        '
        'hentr1_0
        '
        Me.hentr1_0.Location = New System.Drawing.Point(70, 88)
        Me.hentr1_0.Size = New System.Drawing.Size(70, 22)
        Me.hentr1_0.Name = "hentr1_0"
        '
        'hsal1_0
        '
        Me.hsal1_0.Location = New System.Drawing.Point(150, 88)
        Me.hsal1_0.Size = New System.Drawing.Size(70, 22)
        Me.hsal1_0.Name = "hsal1_0"
        '
        'hentr2_0
        '
        Me.hentr2_0.Location = New System.Drawing.Point(230, 88)
        Me.hentr2_0.Size = New System.Drawing.Size(70, 22)
        Me.hentr2_0.Name = "hentr2_0"
        '
        'hsal2_0
        '
        Me.hsal2_0.Location = New System.Drawing.Point(310, 88)
        Me.hsal2_0.Size = New System.Drawing.Size(70, 22)
        Me.hsal2_0.Name = "hsal2_0"
        '
        'labo_0
        '
        Me.labo_0.Location = New System.Drawing.Point(390, 88)
        Me.labo_0.Size = New System.Drawing.Size(100, 22)
        Me.labo_0.Name = "labo_0"
        Me.labo_0.Text = "Laborable"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 119)
        Me.Label3.Size = New System.Drawing.Size(50, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "M"
        '
        'hentr1_1
        '
        Me.hentr1_1.Location = New System.Drawing.Point(70, 116)
        Me.hentr1_1.Size = New System.Drawing.Size(70, 22)
        Me.hentr1_1.Name = "hentr1_1"
        '
        'hsal1_1
        '
        Me.hsal1_1.Location = New System.Drawing.Point(150, 116)
        Me.hsal1_1.Size = New System.Drawing.Size(70, 22)
        Me.hsal1_1.Name = "hsal1_1"
        '
        'hentr2_1
        '
        Me.hentr2_1.Location = New System.Drawing.Point(230, 116)
        Me.hentr2_1.Size = New System.Drawing.Size(70, 22)
        Me.hentr2_1.Name = "hentr2_1"
        '
        'hsal2_1
        '
        Me.hsal2_1.Location = New System.Drawing.Point(310, 116)
        Me.hsal2_1.Size = New System.Drawing.Size(70, 22)
        Me.hsal2_1.Name = "hsal2_1"
        '
        'labo_1
        '
        Me.labo_1.Location = New System.Drawing.Point(390, 116)
        Me.labo_1.Size = New System.Drawing.Size(100, 22)
        Me.labo_1.Name = "labo_1"
        Me.labo_1.Text = "Laborable"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 147)
        Me.Label4.Size = New System.Drawing.Size(50, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "X"
        '
        'hentr1_2
        '
        Me.hentr1_2.Location = New System.Drawing.Point(70, 144)
        Me.hentr1_2.Size = New System.Drawing.Size(70, 22)
        Me.hentr1_2.Name = "hentr1_2"
        '
        'hsal1_2
        '
        Me.hsal1_2.Location = New System.Drawing.Point(150, 144)
        Me.hsal1_2.Size = New System.Drawing.Size(70, 22)
        Me.hsal1_2.Name = "hsal1_2"
        '
        'hentr2_2
        '
        Me.hentr2_2.Location = New System.Drawing.Point(230, 144)
        Me.hentr2_2.Size = New System.Drawing.Size(70, 22)
        Me.hentr2_2.Name = "hentr2_2"
        '
        'hsal2_2
        '
        Me.hsal2_2.Location = New System.Drawing.Point(310, 144)
        Me.hsal2_2.Size = New System.Drawing.Size(70, 22)
        Me.hsal2_2.Name = "hsal2_2"
        '
        'labo_2
        '
        Me.labo_2.Location = New System.Drawing.Point(390, 144)
        Me.labo_2.Size = New System.Drawing.Size(100, 22)
        Me.labo_2.Name = "labo_2"
        Me.labo_2.Text = "Laborable"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 175)
        Me.Label5.Size = New System.Drawing.Size(50, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.Text = "J"
        '
        'hentr1_3
        '
        Me.hentr1_3.Location = New System.Drawing.Point(70, 172)
        Me.hentr1_3.Size = New System.Drawing.Size(70, 22)
        Me.hentr1_3.Name = "hentr1_3"
        '
        'hsal1_3
        '
        Me.hsal1_3.Location = New System.Drawing.Point(150, 172)
        Me.hsal1_3.Size = New System.Drawing.Size(70, 22)
        Me.hsal1_3.Name = "hsal1_3"
        '
        'hentr2_3
        '
        Me.hentr2_3.Location = New System.Drawing.Point(230, 172)
        Me.hentr2_3.Size = New System.Drawing.Size(70, 22)
        Me.hentr2_3.Name = "hentr2_3"
        '
        'hsal2_3
        '
        Me.hsal2_3.Location = New System.Drawing.Point(310, 172)
        Me.hsal2_3.Size = New System.Drawing.Size(70, 22)
        Me.hsal2_3.Name = "hsal2_3"
        '
        'labo_3
        '
        Me.labo_3.Location = New System.Drawing.Point(390, 172)
        Me.labo_3.Size = New System.Drawing.Size(100, 22)
        Me.labo_3.Name = "labo_3"
        Me.labo_3.Text = "Laborable"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 203)
        Me.Label6.Size = New System.Drawing.Size(50, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Text = "V"
        '
        'hentr1_4
        '
        Me.hentr1_4.Location = New System.Drawing.Point(70, 200)
        Me.hentr1_4.Size = New System.Drawing.Size(70, 22)
        Me.hentr1_4.Name = "hentr1_4"
        '
        'hsal1_4
        '
        Me.hsal1_4.Location = New System.Drawing.Point(150, 200)
        Me.hsal1_4.Size = New System.Drawing.Size(70, 22)
        Me.hsal1_4.Name = "hsal1_4"
        '
        'hentr2_4
        '
        Me.hentr2_4.Location = New System.Drawing.Point(230, 200)
        Me.hentr2_4.Size = New System.Drawing.Size(70, 22)
        Me.hentr2_4.Name = "hentr2_4"
        '
        'hsal2_4
        '
        Me.hsal2_4.Location = New System.Drawing.Point(310, 200)
        Me.hsal2_4.Size = New System.Drawing.Size(70, 22)
        Me.hsal2_4.Name = "hsal2_4"
        '
        'labo_4
        '
        Me.labo_4.Location = New System.Drawing.Point(390, 200)
        Me.labo_4.Size = New System.Drawing.Size(100, 22)
        Me.labo_4.Name = "labo_4"
        Me.labo_4.Text = "Laborable"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 231)
        Me.Label7.Size = New System.Drawing.Size(50, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.AutoSize = True
        Me.Label7.Text = "S"
        '
        'hentr1_5
        '
        Me.hentr1_5.Location = New System.Drawing.Point(70, 228)
        Me.hentr1_5.Size = New System.Drawing.Size(70, 22)
        Me.hentr1_5.Name = "hentr1_5"
        '
        'hsal1_5
        '
        Me.hsal1_5.Location = New System.Drawing.Point(150, 228)
        Me.hsal1_5.Size = New System.Drawing.Size(70, 22)
        Me.hsal1_5.Name = "hsal1_5"
        '
        'hentr2_5
        '
        Me.hentr2_5.Location = New System.Drawing.Point(230, 228)
        Me.hentr2_5.Size = New System.Drawing.Size(70, 22)
        Me.hentr2_5.Name = "hentr2_5"
        '
        'hsal2_5
        '
        Me.hsal2_5.Location = New System.Drawing.Point(310, 228)
        Me.hsal2_5.Size = New System.Drawing.Size(70, 22)
        Me.hsal2_5.Name = "hsal2_5"
        '
        'labo_5
        '
        Me.labo_5.Location = New System.Drawing.Point(390, 228)
        Me.labo_5.Size = New System.Drawing.Size(100, 22)
        Me.labo_5.Name = "labo_5"
        Me.labo_5.Text = "Laborable"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 259)
        Me.Label8.Size = New System.Drawing.Size(50, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.AutoSize = True
        Me.Label8.Text = "D"
        '
        'hentr1_6
        '
        Me.hentr1_6.Location = New System.Drawing.Point(70, 256)
        Me.hentr1_6.Size = New System.Drawing.Size(70, 22)
        Me.hentr1_6.Name = "hentr1_6"
        '
        'hsal1_6
        '
        Me.hsal1_6.Location = New System.Drawing.Point(150, 256)
        Me.hsal1_6.Size = New System.Drawing.Size(70, 22)
        Me.hsal1_6.Name = "hsal1_6"
        '
        'hentr2_6
        '
        Me.hentr2_6.Location = New System.Drawing.Point(230, 256)
        Me.hentr2_6.Size = New System.Drawing.Size(70, 22)
        Me.hentr2_6.Name = "hentr2_6"
        '
        'hsal2_6
        '
        Me.hsal2_6.Location = New System.Drawing.Point(310, 256)
        Me.hsal2_6.Size = New System.Drawing.Size(70, 22)
        Me.hsal2_6.Name = "hsal2_6"
        '
        'labo_6
        '
        Me.labo_6.Location = New System.Drawing.Point(390, 256)
        Me.labo_6.Size = New System.Drawing.Size(100, 22)
        Me.labo_6.Name = "labo_6"
        Me.labo_6.Text = "Laborable"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 290)
        Me.Button1.Size = New System.Drawing.Size(110, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Guardar"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(260, 290)
        Me.Button3.Size = New System.Drawing.Size(110, 24)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Cerrar"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ali)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.hentr1_0)
        Me.Controls.Add(Me.hsal1_0)
        Me.Controls.Add(Me.hentr2_0)
        Me.Controls.Add(Me.hsal2_0)
        Me.Controls.Add(Me.labo_0)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.hentr1_1)
        Me.Controls.Add(Me.hsal1_1)
        Me.Controls.Add(Me.hentr2_1)
        Me.Controls.Add(Me.hsal2_1)
        Me.Controls.Add(Me.labo_1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.hentr1_2)
        Me.Controls.Add(Me.hsal1_2)
        Me.Controls.Add(Me.hentr2_2)
        Me.Controls.Add(Me.hsal2_2)
        Me.Controls.Add(Me.labo_2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.hentr1_3)
        Me.Controls.Add(Me.hsal1_3)
        Me.Controls.Add(Me.hentr2_3)
        Me.Controls.Add(Me.hsal2_3)
        Me.Controls.Add(Me.labo_3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.hentr1_4)
        Me.Controls.Add(Me.hsal1_4)
        Me.Controls.Add(Me.hentr2_4)
        Me.Controls.Add(Me.hsal2_4)
        Me.Controls.Add(Me.labo_4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.hentr1_5)
        Me.Controls.Add(Me.hsal1_5)
        Me.Controls.Add(Me.hentr2_5)
        Me.Controls.Add(Me.hsal2_5)
        Me.Controls.Add(Me.labo_5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.hentr1_6)
        Me.Controls.Add(Me.hsal1_6)
        Me.Controls.Add(Me.hentr2_6)
        Me.Controls.Add(Me.hsal2_6)
        Me.Controls.Add(Me.labo_6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        '
        'Nhorario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(500, 330)
        Me.Name = "Nhorario"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuevo Horario"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ali As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents hentr1_0 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_0 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_0 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_0 As System.Windows.Forms.TextBox
    Friend WithEvents labo_0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents hentr1_1 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_1 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_1 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_1 As System.Windows.Forms.TextBox
    Friend WithEvents labo_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents hentr1_2 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_2 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_2 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_2 As System.Windows.Forms.TextBox
    Friend WithEvents labo_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents hentr1_3 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_3 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_3 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_3 As System.Windows.Forms.TextBox
    Friend WithEvents labo_3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents hentr1_4 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_4 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_4 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_4 As System.Windows.Forms.TextBox
    Friend WithEvents labo_4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents hentr1_5 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_5 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_5 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_5 As System.Windows.Forms.TextBox
    Friend WithEvents labo_5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents hentr1_6 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_6 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_6 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_6 As System.Windows.Forms.TextBox
    Friend WithEvents labo_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LabelEntrada1 As System.Windows.Forms.Label
    Friend WithEvents LabelSalida1 As System.Windows.Forms.Label
    Friend WithEvents LabelEntrada2 As System.Windows.Forms.Label
    Friend WithEvents LabelSalida2 As System.Windows.Forms.Label
End Class
