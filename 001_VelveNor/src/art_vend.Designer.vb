<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class art_vend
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
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.fechalistados1 = New System.Windows.Forms.TextBox()
        Me.fechalistados2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        Me.ComboBox1.Location = New System.Drawing.Point(55, 10)
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox2.Location = New System.Drawing.Point(250, 10)
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.fechalistados1.Location = New System.Drawing.Point(475, 10)
        Me.fechalistados1.Size = New System.Drawing.Size(80, 20)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
        Me.fechalistados2.Location = New System.Drawing.Point(635, 10)
        Me.fechalistados2.Size = New System.Drawing.Size(80, 20)
        Me.fechalistados2.Name = "fechalistados2"
        Me.fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")
        Me.Label2.Location = New System.Drawing.Point(410, 13)
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Desde dia"
        Me.Label3.Location = New System.Drawing.Point(570, 13)
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Hasta dia"
        Me.Label4.Location = New System.Drawing.Point(10, 13)
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Local"
        Me.Label5.Location = New System.Drawing.Point(215, 13)
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.Text = "TPV"
        Me.Button1.Location = New System.Drawing.Point(10, 37)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Buscar"
        Me.Button3.Location = New System.Drawing.Point(166, 37)
        Me.Button3.Size = New System.Drawing.Size(150, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Cerrar"
        Me.Button4.Location = New System.Drawing.Point(322, 37)
        Me.Button4.Size = New System.Drawing.Size(150, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Imprimir"
        Me.Button5.Location = New System.Drawing.Point(478, 37)
        Me.Button5.Size = New System.Drawing.Size(150, 26)
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "Exportar a Excel"
        Me.DataGrid4.Location = New System.Drawing.Point(10, 69)
        Me.DataGrid4.Size = New System.Drawing.Size(770, 386)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.AllowUserToAddRows = False
        Me.Controls.Add(Me.DataGrid4)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox1, Me.ComboBox2, Me.fechalistados1, Me.fechalistados2, Me.Label2, Me.Label3})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.Label5, Me.Button1, Me.Button3, Me.Button4, Me.Button5})
        Me.ClientSize = New System.Drawing.Size(790, 465)
        Me.Name = "art_vend"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Informe de Articulos vendidos"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents fechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents fechalistados2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
End Class
