<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Listingre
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
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.DataGrid1.Location = New System.Drawing.Point(10, 10)
        Me.DataGrid1.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.Button5.Location = New System.Drawing.Point(10, 216)
        Me.Button5.Size = New System.Drawing.Size(150, 26)
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "Modificar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DataGrid1, Me.Button5})
        Me.ClientSize = New System.Drawing.Size(790, 252)
        Me.Name = "Listingre"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Listado de Ingredientes"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
