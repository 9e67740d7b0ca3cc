<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fpago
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        Me.Button1.Location = New System.Drawing.Point(15, 25)
        Me.Button1.Size = New System.Drawing.Size(150, 50)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Contado"
        Me.Button2.Location = New System.Drawing.Point(180, 25)
        Me.Button2.Size = New System.Drawing.Size(150, 50)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Tarjeta"
        Me.Button3.Location = New System.Drawing.Point(205, 112)
        Me.Button3.Size = New System.Drawing.Size(150, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Cancelar"
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Size = New System.Drawing.Size(345, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "Forma de Pago"
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button1, Me.Button2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1, Me.Button3})
        Me.ClientSize = New System.Drawing.Size(365, 152)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "fpago"
        Me.Text = "Forma de Pago"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
