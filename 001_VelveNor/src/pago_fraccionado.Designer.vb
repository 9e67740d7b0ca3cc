<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pago_fraccionado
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
        Me.Descripcion = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.Descripcion.Location = New System.Drawing.Point(10, 10)
        Me.Descripcion.Size = New System.Drawing.Size(150, 20)
        Me.Descripcion.Name = "Descripcion"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Descripcion})
        Me.ClientSize = New System.Drawing.Size(790, 40)
        Me.Name = "pago_fraccionado"
        Me.Text = "Cobro Fraccionado"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Descripcion As System.Windows.Forms.TextBox
End Class
