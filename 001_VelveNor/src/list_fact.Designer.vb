<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class list_fact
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
        Me.fechalistados1 = New System.Windows.Forms.TextBox()
        Me.fechalistados2 = New System.Windows.Forms.TextBox()
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LabelLocal = New System.Windows.Forms.Label()
        Me.LabelDesde = New System.Windows.Forms.Label()
        Me.LabelHasta = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.LabelHasta.AutoSize = True
        Me.LabelHasta.Location = New System.Drawing.Point(375, 13)
        Me.LabelHasta.Name = "LabelHasta"
        Me.LabelHasta.Text = "Hasta dia:"
        Me.Controls.Add(Me.LabelHasta)
        Me.LabelDesde.AutoSize = True
        Me.LabelDesde.Location = New System.Drawing.Point(215, 13)
        Me.LabelDesde.Name = "LabelDesde"
        Me.LabelDesde.Text = "Desde dia:"
        Me.Controls.Add(Me.LabelDesde)
        Me.LabelLocal.AutoSize = True
        Me.LabelLocal.Location = New System.Drawing.Point(10, 13)
        Me.LabelLocal.Name = "LabelLocal"
        Me.LabelLocal.Text = "Local:"
        Me.Controls.Add(Me.LabelLocal)
        Me.ComboBox1.Location = New System.Drawing.Point(55, 10)
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.fechalistados1.Location = New System.Drawing.Point(280, 10)
        Me.fechalistados1.Size = New System.Drawing.Size(80, 20)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
        Me.fechalistados2.Location = New System.Drawing.Point(440, 10)
        Me.fechalistados2.Size = New System.Drawing.Size(80, 20)
        Me.fechalistados2.Name = "fechalistados2"
        Me.fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")
        Me.DataGrid4.Location = New System.Drawing.Point(10, 37)
        Me.DataGrid4.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(10, 243)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Buscar"
        Me.Button2.Location = New System.Drawing.Point(166, 243)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox1, Me.fechalistados1, Me.fechalistados2, Me.DataGrid4, Me.Button1, Me.Button2})
        Me.ClientSize = New System.Drawing.Size(790, 279)
        Me.Name = "list_fact"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Listado de Facturas"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents fechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents fechalistados2 As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LabelLocal As System.Windows.Forms.Label
    Friend WithEvents LabelDesde As System.Windows.Forms.Label
    Friend WithEvents LabelHasta As System.Windows.Forms.Label
End Class
