<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class empresa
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
        Me.direccion = New System.Windows.Forms.TextBox()
        Me.email = New System.Windows.Forms.TextBox()
        Me.nempresa = New System.Windows.Forms.TextBox()
        Me.nif = New System.Windows.Forms.TextBox()
        Me.telefono = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.direccion.Location = New System.Drawing.Point(10, 10)
        Me.direccion.Size = New System.Drawing.Size(150, 20)
        Me.direccion.Name = "direccion"
        Me.email.Location = New System.Drawing.Point(166, 10)
        Me.email.Size = New System.Drawing.Size(150, 20)
        Me.email.Name = "email"
        Me.nempresa.Location = New System.Drawing.Point(322, 10)
        Me.nempresa.Size = New System.Drawing.Size(150, 20)
        Me.nempresa.Name = "nempresa"
        Me.nif.Location = New System.Drawing.Point(478, 10)
        Me.nif.Size = New System.Drawing.Size(150, 20)
        Me.nif.Name = "nif"
        Me.telefono.Location = New System.Drawing.Point(10, 36)
        Me.telefono.Size = New System.Drawing.Size(150, 20)
        Me.telefono.Name = "telefono"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.direccion, Me.email, Me.nempresa, Me.nif, Me.telefono})
        Me.ClientSize = New System.Drawing.Size(790, 66)
        Me.Name = "empresa"
        Me.Text = "Empresa"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents direccion As System.Windows.Forms.TextBox
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents nempresa As System.Windows.Forms.TextBox
    Friend WithEvents nif As System.Windows.Forms.TextBox
    Friend WithEvents telefono As System.Windows.Forms.TextBox
End Class
