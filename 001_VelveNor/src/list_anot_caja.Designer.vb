<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class list_anot_caja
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
        Me.fechalistados1 = New System.Windows.Forms.TextBox()
        Me.fechalistados2 = New System.Windows.Forms.TextBox()
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LabelDesde = New System.Windows.Forms.Label()
        Me.LabelHasta = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.LabelHasta.AutoSize = True
        Me.LabelHasta.Location = New System.Drawing.Point(170, 13)
        Me.LabelHasta.Name = "LabelHasta"
        Me.LabelHasta.Text = "Hasta dia:"
        Me.Controls.Add(Me.LabelHasta)
        Me.LabelDesde.AutoSize = True
        Me.LabelDesde.Location = New System.Drawing.Point(10, 13)
        Me.LabelDesde.Name = "LabelDesde"
        Me.LabelDesde.Text = "Desde dia:"
        Me.Controls.Add(Me.LabelDesde)
        Me.fechalistados1.Location = New System.Drawing.Point(75, 10)
        Me.fechalistados1.Size = New System.Drawing.Size(80, 20)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
        Me.fechalistados2.Location = New System.Drawing.Point(235, 10)
        Me.fechalistados2.Size = New System.Drawing.Size(80, 20)
        Me.fechalistados2.Name = "fechalistados2"
        Me.fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")
        Me.DataGrid4.Location = New System.Drawing.Point(10, 36)
        Me.DataGrid4.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(10, 242)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Buscar"
        Me.Button2.Location = New System.Drawing.Point(166, 242)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.fechalistados1, Me.fechalistados2, Me.DataGrid4, Me.Button1, Me.Button2})
        Me.ClientSize = New System.Drawing.Size(790, 278)
        Me.Name = "list_anot_caja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Anotaciones de Caja"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents fechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents fechalistados2 As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LabelDesde As System.Windows.Forms.Label
    Friend WithEvents LabelHasta As System.Windows.Forms.Label
End Class
