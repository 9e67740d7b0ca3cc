<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpv_salas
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
        Me.DataGrid3 = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        Me.ComboBox1.Location = New System.Drawing.Point(10, 10)
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.DataGrid3.Location = New System.Drawing.Point(10, 37)
        Me.DataGrid3.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ReadOnly = True
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox1, Me.DataGrid3})
        Me.ClientSize = New System.Drawing.Size(790, 247)
        Me.Name = "tpv_salas"
        Me.Text = "Salas de la TPV"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
End Class
