<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class grupos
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
        Me.coddepartamento = New System.Windows.Forms.TextBox()
        Me.coddepartamenton = New System.Windows.Forms.TextBox()
        Me.descdepartamento = New System.Windows.Forms.TextBox()
        Me.descdepartamenton = New System.Windows.Forms.TextBox()
        Me.DataGrid2 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.guardep = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.coddepartamento.Location = New System.Drawing.Point(10, 10)
        Me.coddepartamento.Size = New System.Drawing.Size(150, 20)
        Me.coddepartamento.Name = "coddepartamento"
        Me.coddepartamenton.Location = New System.Drawing.Point(166, 10)
        Me.coddepartamenton.Size = New System.Drawing.Size(150, 20)
        Me.coddepartamenton.Name = "coddepartamenton"
        Me.descdepartamento.Location = New System.Drawing.Point(322, 10)
        Me.descdepartamento.Size = New System.Drawing.Size(150, 20)
        Me.descdepartamento.Name = "descdepartamento"
        Me.descdepartamenton.Location = New System.Drawing.Point(478, 10)
        Me.descdepartamenton.Size = New System.Drawing.Size(150, 20)
        Me.descdepartamenton.Name = "descdepartamenton"
        Me.DataGrid2.Location = New System.Drawing.Point(10, 36)
        Me.DataGrid2.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(10, 242)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir"
        Me.Button2.Location = New System.Drawing.Point(166, 242)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.guardep.Location = New System.Drawing.Point(322, 242)
        Me.guardep.Size = New System.Drawing.Size(150, 26)
        Me.guardep.Name = "guardep"
        Me.guardep.Text = "Modificar Grupo"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.coddepartamento, Me.coddepartamenton, Me.descdepartamento, Me.descdepartamenton, Me.DataGrid2, Me.Button1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button2, Me.guardep})
        Me.ClientSize = New System.Drawing.Size(790, 278)
        Me.Name = "grupos"
        Me.Text = "Grupos de Familias"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents coddepartamento As System.Windows.Forms.TextBox
    Friend WithEvents coddepartamenton As System.Windows.Forms.TextBox
    Friend WithEvents descdepartamento As System.Windows.Forms.TextBox
    Friend WithEvents descdepartamenton As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents guardep As System.Windows.Forms.Button
End Class
