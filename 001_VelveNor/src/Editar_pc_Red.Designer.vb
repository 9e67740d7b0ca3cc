<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editar_pc_Red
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.id = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ip = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.desc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.usu = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pass = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bd = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 8)
        Me.Label6.Size = New System.Drawing.Size(380, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Text = "ID"
        '
        'id
        '
        Me.id.Location = New System.Drawing.Point(12, 36)
        Me.id.Size = New System.Drawing.Size(200, 22)
        Me.id.Name = "id"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 64)
        Me.Label1.Size = New System.Drawing.Size(380, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "IP / Hostname"
        '
        'ip
        '
        Me.ip.Location = New System.Drawing.Point(12, 92)
        Me.ip.Size = New System.Drawing.Size(200, 22)
        Me.ip.Name = "ip"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 120)
        Me.Label2.Size = New System.Drawing.Size(380, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Descripción"
        '
        'desc
        '
        Me.desc.Location = New System.Drawing.Point(12, 148)
        Me.desc.Size = New System.Drawing.Size(200, 22)
        Me.desc.Name = "desc"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 176)
        Me.Label3.Size = New System.Drawing.Size(380, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Usuario MySQL"
        '
        'usu
        '
        Me.usu.Location = New System.Drawing.Point(12, 204)
        Me.usu.Size = New System.Drawing.Size(200, 22)
        Me.usu.Name = "usu"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 232)
        Me.Label4.Size = New System.Drawing.Size(380, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Password MySQL"
        '
        'pass
        '
        Me.pass.Location = New System.Drawing.Point(12, 260)
        Me.pass.Size = New System.Drawing.Size(200, 22)
        Me.pass.Name = "pass"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 288)
        Me.Label5.Size = New System.Drawing.Size(380, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Base de datos"
        '
        'bd
        '
        Me.bd.Location = New System.Drawing.Point(12, 316)
        Me.bd.Size = New System.Drawing.Size(200, 22)
        Me.bd.Name = "bd"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 344)
        Me.Button1.Size = New System.Drawing.Size(200, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Guardar"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 372)
        Me.Button2.Size = New System.Drawing.Size(200, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.id)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ip)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.desc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.usu)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.pass)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bd)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        '
        'Editar_pc_Red
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(420, 440)
        Me.Name = "Editar_pc_Red"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PC en Red"
        Me.id.Enabled = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents id As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ip As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents desc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents usu As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pass As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bd As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
