<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BUSC_ART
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Cantidad"
        Me.Label2.Location = New System.Drawing.Point(166, 10)
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Descripción / Fabricante del Articulo"
        Me.Label3.Location = New System.Drawing.Point(322, 10)
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Articulo seleccionado:"
        Me.RadioButton1.Location = New System.Drawing.Point(478, 10)
        Me.RadioButton1.Size = New System.Drawing.Size(150, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Text = "Descripción"
        Me.RadioButton2.Location = New System.Drawing.Point(10, 36)
        Me.RadioButton2.Size = New System.Drawing.Size(150, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Text = "Fabricante"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 62)
        Me.DataGridView1.Size = New System.Drawing.Size(740, 200)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(10, 268)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Cerrar"
        Me.Button2.Location = New System.Drawing.Point(166, 268)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Insertar"
        Me.Button3.Location = New System.Drawing.Point(322, 268)
        Me.Button3.Size = New System.Drawing.Size(150, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Buscar"
        Me.Button4.Location = New System.Drawing.Point(478, 268)
        Me.Button4.Size = New System.Drawing.Size(150, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Borrar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.RadioButton1, Me.RadioButton2, Me.DataGridView1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button1, Me.Button2, Me.Button3, Me.Button4})
        Me.ClientSize = New System.Drawing.Size(790, 304)
        Me.Name = "BUSC_ART"
        Me.Text = "Buscar Articulo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
