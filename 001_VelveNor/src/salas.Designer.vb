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
        Me.SuspendLayout()
        Me.codseccion.Location = New System.Drawing.Point(10, 10)
        Me.codseccion.Size = New System.Drawing.Size(150, 20)
        Me.codseccion.Name = "codseccion"
        Me.codseccionn.Location = New System.Drawing.Point(166, 10)
        Me.codseccionn.Size = New System.Drawing.Size(150, 20)
        Me.codseccionn.Name = "codseccionn"
        Me.comensales.Location = New System.Drawing.Point(322, 10)
        Me.comensales.Size = New System.Drawing.Size(150, 20)
        Me.comensales.Name = "comensales"
        Me.comensalesn.Location = New System.Drawing.Point(478, 10)
        Me.comensalesn.Size = New System.Drawing.Size(150, 20)
        Me.comensalesn.Name = "comensalesn"
        Me.depsec.Location = New System.Drawing.Point(10, 36)
        Me.depsec.Size = New System.Drawing.Size(150, 21)
        Me.depsec.Name = "depsec"
        Me.depsecn.Location = New System.Drawing.Point(166, 36)
        Me.depsecn.Size = New System.Drawing.Size(150, 21)
        Me.depsecn.Name = "depsecn"
        Me.descseccion.Location = New System.Drawing.Point(322, 36)
        Me.descseccion.Size = New System.Drawing.Size(150, 20)
        Me.descseccion.Name = "descseccion"
        Me.descseccionn.Location = New System.Drawing.Point(478, 36)
        Me.descseccionn.Size = New System.Drawing.Size(150, 20)
        Me.descseccionn.Name = "descseccionn"
        Me.n_sala.Location = New System.Drawing.Point(10, 63)
        Me.n_sala.Size = New System.Drawing.Size(150, 20)
        Me.n_sala.Name = "n_sala"
        Me.n_salan.Location = New System.Drawing.Point(166, 63)
        Me.n_salan.Size = New System.Drawing.Size(150, 20)
        Me.n_salan.Name = "n_salan"
        Me.DataGrid3.Location = New System.Drawing.Point(10, 89)
        Me.DataGrid3.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(10, 295)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir"
        Me.Button2.Location = New System.Drawing.Point(166, 295)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.guarsec.Location = New System.Drawing.Point(322, 295)
        Me.guarsec.Size = New System.Drawing.Size(150, 26)
        Me.guarsec.Name = "guarsec"
        Me.guarsec.Text = "Modificar Sala"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.codseccion, Me.codseccionn, Me.comensales, Me.comensalesn, Me.depsec, Me.depsecn})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.descseccion, Me.descseccionn, Me.n_sala, Me.n_salan, Me.DataGrid3, Me.Button1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button2, Me.guarsec})
        Me.ClientSize = New System.Drawing.Size(790, 331)
        Me.Name = "salas"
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
End Class
