<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpvs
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
        Me.depsec = New System.Windows.Forms.ComboBox()
        Me.depsecn = New System.Windows.Forms.ComboBox()
        Me.descseccion = New System.Windows.Forms.TextBox()
        Me.descseccionn = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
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
        Me.depsec.Location = New System.Drawing.Point(322, 10)
        Me.depsec.Size = New System.Drawing.Size(150, 21)
        Me.depsec.Name = "depsec"
        Me.depsecn.Location = New System.Drawing.Point(478, 10)
        Me.depsecn.Size = New System.Drawing.Size(150, 21)
        Me.depsecn.Name = "depsecn"
        Me.descseccion.Location = New System.Drawing.Point(10, 37)
        Me.descseccion.Size = New System.Drawing.Size(150, 20)
        Me.descseccion.Name = "descseccion"
        Me.descseccionn.Location = New System.Drawing.Point(166, 37)
        Me.descseccionn.Size = New System.Drawing.Size(150, 20)
        Me.descseccionn.Name = "descseccionn"
        Me.Label10.Location = New System.Drawing.Point(322, 37)
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = ""
        Me.DataGrid3.Location = New System.Drawing.Point(10, 63)
        Me.DataGrid3.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(10, 269)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir"
        Me.Button2.Location = New System.Drawing.Point(166, 269)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.guarsec.Location = New System.Drawing.Point(322, 269)
        Me.guarsec.Size = New System.Drawing.Size(150, 26)
        Me.guarsec.Name = "guarsec"
        Me.guarsec.Text = "Modificar TPV"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.codseccion, Me.codseccionn, Me.depsec, Me.depsecn, Me.descseccion, Me.descseccionn})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.DataGrid3, Me.Button1, Me.Button2, Me.guarsec})
        Me.ClientSize = New System.Drawing.Size(790, 305)
        Me.Name = "tpvs"
        Me.Text = "TPVs"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents codseccion As System.Windows.Forms.TextBox
    Friend WithEvents codseccionn As System.Windows.Forms.TextBox
    Friend WithEvents depsec As System.Windows.Forms.ComboBox
    Friend WithEvents depsecn As System.Windows.Forms.ComboBox
    Friend WithEvents descseccion As System.Windows.Forms.TextBox
    Friend WithEvents descseccionn As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents guarsec As System.Windows.Forms.Button
End Class
