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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        ' Top row: the new group (code to be given, description) and Añadir; second row: the group
        ' clicked in the list, its description changed and saved with Modificar Grupo.
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Nuevo Grupo:"
        Me.coddepartamento.Location = New System.Drawing.Point(105, 10)
        Me.coddepartamento.Size = New System.Drawing.Size(60, 20)
        Me.coddepartamento.Name = "coddepartamento"
        Me.Label2.Location = New System.Drawing.Point(175, 13)
        Me.Label2.Size = New System.Drawing.Size(75, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Descripción:"
        Me.descdepartamento.Location = New System.Drawing.Point(255, 10)
        Me.descdepartamento.Size = New System.Drawing.Size(300, 20)
        Me.descdepartamento.Name = "descdepartamento"
        Me.Button1.Location = New System.Drawing.Point(570, 7)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir"
        Me.Label3.Location = New System.Drawing.Point(10, 45)
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Grupo:"
        Me.coddepartamenton.Location = New System.Drawing.Point(105, 42)
        Me.coddepartamenton.Size = New System.Drawing.Size(60, 20)
        Me.coddepartamenton.Name = "coddepartamenton"
        Me.Label4.Location = New System.Drawing.Point(175, 45)
        Me.Label4.Size = New System.Drawing.Size(75, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Descripción:"
        Me.descdepartamenton.Location = New System.Drawing.Point(255, 42)
        Me.descdepartamenton.Size = New System.Drawing.Size(300, 20)
        Me.descdepartamenton.Name = "descdepartamenton"
        Me.guardep.Location = New System.Drawing.Point(570, 39)
        Me.guardep.Size = New System.Drawing.Size(150, 26)
        Me.guardep.Name = "guardep"
        Me.guardep.Text = "Modificar Grupo"
        Me.DataGrid2.Location = New System.Drawing.Point(10, 74)
        Me.DataGrid2.Size = New System.Drawing.Size(710, 200)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.ReadOnly = True
        Me.Button2.Location = New System.Drawing.Point(570, 282)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.coddepartamento, Me.coddepartamenton, Me.descdepartamento, Me.descdepartamenton, Me.DataGrid2, Me.Button1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button2, Me.guardep, Me.Label1, Me.Label2, Me.Label3, Me.Label4})
        Me.ClientSize = New System.Drawing.Size(730, 318)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
