<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ultitick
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
        Me.id_t = New System.Windows.Forms.TextBox()
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        Me.id_t.Location = New System.Drawing.Point(10, 10)
        Me.id_t.Size = New System.Drawing.Size(150, 20)
        Me.id_t.Name = "id_t"
        Me.DataGrid4.Location = New System.Drawing.Point(10, 36)
        Me.DataGrid4.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.id_t, Me.DataGrid4})
        Me.ClientSize = New System.Drawing.Size(790, 246)
        Me.Name = "ultitick"
        Me.Text = "Ultimos Tickets"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents id_t As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
End Class
