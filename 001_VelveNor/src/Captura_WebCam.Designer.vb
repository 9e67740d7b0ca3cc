<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Captura_WebCam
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 8)
        Me.PictureBox1.Size = New System.Drawing.Size(200, 48)
        Me.PictureBox1.Name = "PictureBox1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 62)
        Me.Label2.Size = New System.Drawing.Size(380, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 90)
        Me.Button1.Size = New System.Drawing.Size(200, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Capturar"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 118)
        Me.Button2.Size = New System.Drawing.Size(200, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        '
        'Captura_WebCam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(420, 186)
        Me.Name = "Captura_WebCam"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Captura WebCam"
        Me.PictureBox1.Size = New System.Drawing.Size(320, 240)
        Me.Label2.Location = New System.Drawing.Point(12, 256)
        Me.Button1.Location = New System.Drawing.Point(12, 280)
        Me.Button2.Location = New System.Drawing.Point(12, 308)
        Me.ClientSize = New System.Drawing.Size(420, 350)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
