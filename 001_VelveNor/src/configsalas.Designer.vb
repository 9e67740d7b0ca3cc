<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class configsalas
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGrid2 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.guardep = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.coddepartamento.Location = New System.Drawing.Point(140, 10)
        Me.coddepartamento.Size = New System.Drawing.Size(150, 20)
        Me.coddepartamento.Name = "coddepartamento"
        Me.coddepartamenton.Location = New System.Drawing.Point(570, 10)
        Me.coddepartamenton.Size = New System.Drawing.Size(150, 20)
        Me.coddepartamenton.Name = "coddepartamenton"
        Me.descdepartamento.Location = New System.Drawing.Point(140, 37)
        Me.descdepartamento.Size = New System.Drawing.Size(150, 20)
        Me.descdepartamento.Name = "descdepartamento"
        Me.descdepartamenton.Location = New System.Drawing.Point(570, 37)
        Me.descdepartamenton.Size = New System.Drawing.Size(150, 20)
        Me.descdepartamenton.Name = "descdepartamenton"
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Codigo Pabellón"
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Descripción Pabellón"
        Me.Label3.Location = New System.Drawing.Point(430, 40)
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Descripción Pabellones"
        Me.Label4.Location = New System.Drawing.Point(430, 13)
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Codigo Pabellón"
        Me.Label5.Location = New System.Drawing.Point(10, 67)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Maximo 9 Pabellones"
        Me.DataGrid2.Location = New System.Drawing.Point(10, 94)
        Me.DataGrid2.Size = New System.Drawing.Size(840, 200)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(300, 10)
        Me.Button1.Size = New System.Drawing.Size(110, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir"
        Me.Button2.Location = New System.Drawing.Point(700, 300)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.guardep.Location = New System.Drawing.Point(730, 10)
        Me.guardep.Size = New System.Drawing.Size(120, 47)
        Me.guardep.Name = "guardep"
        Me.guardep.Text = "Modificar Pabellón"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.coddepartamento, Me.coddepartamenton, Me.descdepartamento, Me.descdepartamenton, Me.Label1, Me.Label2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.Label4, Me.Label5, Me.DataGrid2, Me.Button1, Me.Button2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.guardep})
        Me.ClientSize = New System.Drawing.Size(860, 336)
        Me.Name = "configsalas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Configuración de Pabellones"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents coddepartamento As System.Windows.Forms.TextBox
    Friend WithEvents coddepartamenton As System.Windows.Forms.TextBox
    Friend WithEvents descdepartamento As System.Windows.Forms.TextBox
    Friend WithEvents descdepartamenton As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents guardep As System.Windows.Forms.Button
End Class
