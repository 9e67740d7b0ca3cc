<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lec_mod_art_cb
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
        Me.codigo_de_barras = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Codigo de Barras:"
        Me.Controls.Add(Me.Label1)
        Me.codigo_de_barras.Location = New System.Drawing.Point(115, 10)
        Me.codigo_de_barras.Size = New System.Drawing.Size(150, 20)
        Me.codigo_de_barras.Name = "codigo_de_barras"
        Me.Button1.Location = New System.Drawing.Point(275, 8)
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Buscar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.codigo_de_barras, Me.Button1})
        Me.ClientSize = New System.Drawing.Size(390, 44)
        Me.Name = "lec_mod_art_cb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Leer articulo por codigo de barras"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents codigo_de_barras As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
