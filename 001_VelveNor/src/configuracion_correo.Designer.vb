<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class configuracion_correo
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(140, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Servidor smpt"
        Me.Controls.Add(Me.Label1)
        Me.TextBox1.Location = New System.Drawing.Point(160, 12)
        Me.TextBox1.Size = New System.Drawing.Size(180, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.Controls.Add(Me.TextBox1)
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Size = New System.Drawing.Size(140, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Puerto salida"
        Me.Controls.Add(Me.Label2)
        Me.TextBox2.Location = New System.Drawing.Point(160, 40)
        Me.TextBox2.Size = New System.Drawing.Size(60, 20)
        Me.TextBox2.Name = "TextBox2"
        Me.Controls.Add(Me.TextBox2)
        Me.CheckBox1.Location = New System.Drawing.Point(12, 68)
        Me.CheckBox1.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "Necesita Usuario y Password"
        Me.Controls.Add(Me.CheckBox1)
        Me.Label3.Location = New System.Drawing.Point(12, 96)
        Me.Label3.Size = New System.Drawing.Size(140, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Usuario"
        Me.Controls.Add(Me.Label3)
        Me.TextBox3.Location = New System.Drawing.Point(160, 96)
        Me.TextBox3.Size = New System.Drawing.Size(180, 20)
        Me.TextBox3.Name = "TextBox3"
        Me.Controls.Add(Me.TextBox3)
        Me.Label4.Location = New System.Drawing.Point(12, 124)
        Me.Label4.Size = New System.Drawing.Size(140, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Password"
        Me.Controls.Add(Me.Label4)
        Me.TextBox4.Location = New System.Drawing.Point(160, 124)
        Me.TextBox4.Size = New System.Drawing.Size(180, 20)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.PasswordChar = "*"c
        Me.Controls.Add(Me.TextBox4)
        Me.Button1.Location = New System.Drawing.Point(12, 156)
        Me.Button1.Size = New System.Drawing.Size(150, 28)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Guardar cambios"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(190, 156)
        Me.Button2.Size = New System.Drawing.Size(150, 28)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Controls.Add(Me.Button2)
        Me.ClientSize = New System.Drawing.Size(352, 196)
        Me.Name = "configuracion_correo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuracion Correo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
