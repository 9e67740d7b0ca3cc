<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class salas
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
        Me.codseccion = New System.Windows.Forms.TextBox()
        Me.codseccionn = New System.Windows.Forms.TextBox()
        Me.comensales = New System.Windows.Forms.TextBox()
        Me.comensalesn = New System.Windows.Forms.TextBox()
        Me.depsec = New System.Windows.Forms.ComboBox()
        Me.depsecn = New System.Windows.Forms.ComboBox()
        Me.descseccion = New System.Windows.Forms.TextBox()
        Me.descseccionn = New System.Windows.Forms.TextBox()
        Me.n_sala = New System.Windows.Forms.TextBox()
        Me.n_salan = New System.Windows.Forms.TextBox()
        Me.DataGrid3 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.guarsec = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Codigo:"
        Me.Controls.Add(Me.Label1)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Pabellón:"
        Me.Controls.Add(Me.Label2)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Nº Sala:"
        Me.Controls.Add(Me.Label3)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Descripcion:"
        Me.Controls.Add(Me.Label4)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Comensales:"
        Me.Controls.Add(Me.Label5)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(380, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Codigo:"
        Me.Controls.Add(Me.Label6)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(380, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Pabellón:"
        Me.Controls.Add(Me.Label7)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(380, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Nº Sala:"
        Me.Controls.Add(Me.Label8)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(380, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Descripcion:"
        Me.Controls.Add(Me.Label9)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(380, 121)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Comensales:"
        Me.Controls.Add(Me.Label10)
        Me.codseccion.Location = New System.Drawing.Point(100, 10)
        Me.codseccion.Size = New System.Drawing.Size(150, 20)
        Me.codseccion.Name = "codseccion"
        Me.codseccionn.Location = New System.Drawing.Point(470, 10)
        Me.codseccionn.Size = New System.Drawing.Size(150, 20)
        Me.codseccionn.Name = "codseccionn"
        Me.comensales.Location = New System.Drawing.Point(100, 118)
        Me.comensales.Size = New System.Drawing.Size(150, 20)
        Me.comensales.Name = "comensales"
        Me.comensalesn.Location = New System.Drawing.Point(470, 118)
        Me.comensalesn.Size = New System.Drawing.Size(150, 20)
        Me.comensalesn.Name = "comensalesn"
        Me.depsec.Location = New System.Drawing.Point(100, 37)
        Me.depsec.Size = New System.Drawing.Size(150, 21)
        Me.depsec.Name = "depsec"
        Me.depsecn.Location = New System.Drawing.Point(470, 37)
        Me.depsecn.Size = New System.Drawing.Size(150, 21)
        Me.depsecn.Name = "depsecn"
        Me.descseccion.Location = New System.Drawing.Point(100, 91)
        Me.descseccion.Size = New System.Drawing.Size(150, 20)
        Me.descseccion.Name = "descseccion"
        Me.descseccionn.Location = New System.Drawing.Point(470, 91)
        Me.descseccionn.Size = New System.Drawing.Size(150, 20)
        Me.descseccionn.Name = "descseccionn"
        Me.n_sala.Location = New System.Drawing.Point(100, 64)
        Me.n_sala.Size = New System.Drawing.Size(150, 20)
        Me.n_sala.Name = "n_sala"
        Me.n_salan.Location = New System.Drawing.Point(470, 64)
        Me.n_salan.Size = New System.Drawing.Size(150, 20)
        Me.n_salan.Name = "n_salan"
        Me.DataGrid3.Location = New System.Drawing.Point(10, 145)
        Me.DataGrid3.Size = New System.Drawing.Size(770, 200)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(260, 10)
        Me.Button1.Size = New System.Drawing.Size(100, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir"
        Me.Button2.Location = New System.Drawing.Point(630, 351)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.guarsec.Location = New System.Drawing.Point(630, 10)
        Me.guarsec.Size = New System.Drawing.Size(150, 47)
        Me.guarsec.Name = "guarsec"
        Me.guarsec.Text = "Modificar Sala"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.codseccion, Me.codseccionn, Me.comensales, Me.comensalesn, Me.depsec, Me.depsecn})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.descseccion, Me.descseccionn, Me.n_sala, Me.n_salan, Me.DataGrid3, Me.Button1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button2, Me.guarsec})
        Me.ClientSize = New System.Drawing.Size(790, 387)
        Me.Name = "salas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Salas"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents codseccion As System.Windows.Forms.TextBox
    Friend WithEvents codseccionn As System.Windows.Forms.TextBox
    Friend WithEvents comensales As System.Windows.Forms.TextBox
    Friend WithEvents comensalesn As System.Windows.Forms.TextBox
    Friend WithEvents depsec As System.Windows.Forms.ComboBox
    Friend WithEvents depsecn As System.Windows.Forms.ComboBox
    Friend WithEvents descseccion As System.Windows.Forms.TextBox
    Friend WithEvents descseccionn As System.Windows.Forms.TextBox
    Friend WithEvents n_sala As System.Windows.Forms.TextBox
    Friend WithEvents n_salan As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents guarsec As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
