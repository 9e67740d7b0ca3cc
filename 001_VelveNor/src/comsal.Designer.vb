<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class comsal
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(300, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Ver Saldo"
        Me.Controls.Add(Me.Label1)
        Me.Label3.Location = New System.Drawing.Point(12, 40)
        Me.Label3.Size = New System.Drawing.Size(140, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Saldo Actual:"
        Me.Controls.Add(Me.Label3)
        Me.Label2.Location = New System.Drawing.Point(160, 40)
        Me.Label2.Size = New System.Drawing.Size(180, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "0.00"
        Me.Controls.Add(Me.Label2)
        Me.Button1.Location = New System.Drawing.Point(12, 72)
        Me.Button1.Size = New System.Drawing.Size(150, 28)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Aceptar"
        Me.Controls.Add(Me.Button1)
        Me.ClientSize = New System.Drawing.Size(352, 112)
        Me.Name = "comsal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ver Saldo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
