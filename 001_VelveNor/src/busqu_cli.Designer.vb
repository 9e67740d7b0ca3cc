<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class busqu_cli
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.que = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label3.Location = New System.Drawing.Point(10, 10)
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Nombre"
        Me.Label4.Location = New System.Drawing.Point(166, 10)
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Apellidos"
        Me.Label5.Location = New System.Drawing.Point(322, 10)
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Telefono"
        Me.Label11.Location = New System.Drawing.Point(478, 10)
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Codigo"
        Me.Label12.Location = New System.Drawing.Point(10, 36)
        Me.Label12.Size = New System.Drawing.Size(150, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Buscar por:"
        Me.que.Location = New System.Drawing.Point(166, 36)
        Me.que.Size = New System.Drawing.Size(150, 20)
        Me.que.Name = "que"
        Me.RadioButton1.Location = New System.Drawing.Point(322, 36)
        Me.RadioButton1.Size = New System.Drawing.Size(150, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Text = "Nombre o Apellido"
        Me.RadioButton2.Location = New System.Drawing.Point(478, 36)
        Me.RadioButton2.Size = New System.Drawing.Size(150, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Text = "Codigo"
        Me.RadioButton3.Location = New System.Drawing.Point(10, 62)
        Me.RadioButton3.Size = New System.Drawing.Size(150, 20)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Text = "DNI / CIF / NIF"
        Me.DataGrid1.Location = New System.Drawing.Point(10, 88)
        Me.DataGrid1.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(10, 294)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Aceptar"
        Me.Button2.Location = New System.Drawing.Point(166, 294)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Button4.Location = New System.Drawing.Point(322, 294)
        Me.Button4.Size = New System.Drawing.Size(150, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Buscar Cliente"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.Label4, Me.Label5, Me.Label11, Me.Label12, Me.que})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadioButton1, Me.RadioButton2, Me.RadioButton3, Me.DataGrid1, Me.Button1, Me.Button2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button4})
        Me.ClientSize = New System.Drawing.Size(790, 330)
        Me.Name = "busqu_cli"
        Me.Text = "Buscar Usuario"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents que As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
