<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class selectpv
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
        Me.depsec = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(220, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "TPV:"
        Me.Controls.Add(Me.Label2)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Local:"
        Me.Controls.Add(Me.Label1)
        Me.ComboBox1.Location = New System.Drawing.Point(255, 10)
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.depsec.Location = New System.Drawing.Point(55, 10)
        Me.depsec.Size = New System.Drawing.Size(150, 21)
        Me.depsec.Name = "depsec"
        Me.Button1.Location = New System.Drawing.Point(420, 8)
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Aceptar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox1, Me.depsec, Me.Button1})
        Me.ClientSize = New System.Drawing.Size(535, 44)
        Me.Name = "selectpv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Seleccion Local y Nº TPV"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents depsec As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
