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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Email:"
        Me.Controls.Add(Me.Label5)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Telefono:"
        Me.Controls.Add(Me.Label4)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Direccion:"
        Me.Controls.Add(Me.Label3)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "NIF:"
        Me.Controls.Add(Me.Label2)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Empresa:"
        Me.Controls.Add(Me.Label1)
        Me.direccion.Location = New System.Drawing.Point(120, 62)
        Me.direccion.Size = New System.Drawing.Size(320, 20)
        Me.direccion.Name = "direccion"
        Me.email.Location = New System.Drawing.Point(120, 114)
        Me.email.Size = New System.Drawing.Size(320, 20)
        Me.email.Name = "email"
        Me.nempresa.Location = New System.Drawing.Point(120, 10)
        Me.nempresa.Size = New System.Drawing.Size(320, 20)
        Me.nempresa.Name = "nempresa"
        Me.nif.Location = New System.Drawing.Point(120, 36)
        Me.nif.Size = New System.Drawing.Size(150, 20)
        Me.nif.Name = "nif"
        Me.telefono.Location = New System.Drawing.Point(120, 88)
        Me.telefono.Size = New System.Drawing.Size(150, 20)
        Me.telefono.Name = "telefono"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.direccion, Me.email, Me.nempresa, Me.nif, Me.telefono})
        Me.ClientSize = New System.Drawing.Size(460, 146)
        Me.Name = "empresa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Empresa"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents direccion As System.Windows.Forms.TextBox
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents nempresa As System.Windows.Forms.TextBox
    Friend WithEvents nif As System.Windows.Forms.TextBox
    Friend WithEvents telefono As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
