<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class secciones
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
        Me.depsec = New System.Windows.Forms.ComboBox()
        Me.depsecn = New System.Windows.Forms.ComboBox()
        Me.codseccionn = New System.Windows.Forms.TextBox()
        Me.descseccion = New System.Windows.Forms.TextBox()
        Me.descseccionn = New System.Windows.Forms.TextBox()
        Me.DataGrid3 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.guarsec = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.depsec.Location = New System.Drawing.Point(10, 10)
        Me.depsec.Size = New System.Drawing.Size(150, 21)
        Me.depsec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.depsec.Name = "depsec"
        Me.descseccion.Location = New System.Drawing.Point(10, 37)
        Me.descseccion.Size = New System.Drawing.Size(150, 20)
        Me.descseccion.Name = "descseccion"
        Me.codseccionn.Location = New System.Drawing.Point(322, 10)
        Me.codseccionn.Size = New System.Drawing.Size(60, 20)
        Me.codseccionn.Enabled = False
        Me.codseccionn.Name = "codseccionn"
        Me.depsecn.Location = New System.Drawing.Point(388, 10)
        Me.depsecn.Size = New System.Drawing.Size(150, 21)
        Me.depsecn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.depsecn.Name = "depsecn"
        Me.descseccionn.Location = New System.Drawing.Point(388, 37)
        Me.descseccionn.Size = New System.Drawing.Size(150, 20)
        Me.descseccionn.Name = "descseccionn"
        Me.DataGrid3.Location = New System.Drawing.Point(10, 63)
        Me.DataGrid3.Size = New System.Drawing.Size(770, 200)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(166, 10)
        Me.Button1.Size = New System.Drawing.Size(150, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir"
        Me.guarsec.Location = New System.Drawing.Point(544, 10)
        Me.guarsec.Size = New System.Drawing.Size(150, 47)
        Me.guarsec.Name = "guarsec"
        Me.guarsec.Enabled = False
        Me.guarsec.Text = "Modificar Seccion"
        Me.Button2.Location = New System.Drawing.Point(630, 269)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.depsec, Me.descseccion, Me.Button1, Me.codseccionn, Me.depsecn, Me.descseccionn})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.guarsec, Me.DataGrid3, Me.Button2})
        Me.ClientSize = New System.Drawing.Size(790, 305)
        Me.Name = "secciones"
        Me.Text = "Secciones"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents depsec As System.Windows.Forms.ComboBox
    Friend WithEvents depsecn As System.Windows.Forms.ComboBox
    Friend WithEvents codseccionn As System.Windows.Forms.TextBox
    Friend WithEvents descseccion As System.Windows.Forms.TextBox
    Friend WithEvents descseccionn As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents guarsec As System.Windows.Forms.Button
End Class
