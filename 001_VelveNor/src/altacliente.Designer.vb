<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class altacliente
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
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.Text1.Location = New System.Drawing.Point(10, 10)
        Me.Text1.Size = New System.Drawing.Size(150, 20)
        Me.Text1.Name = "Text1"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Text1})
        Me.ClientSize = New System.Drawing.Size(790, 40)
        Me.Name = "altacliente"
        Me.Text = "Alta Cliente"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Text1 As System.Windows.Forms.TextBox
End Class
