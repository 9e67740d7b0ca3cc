<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Actualizacion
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.soft = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ver = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fech = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mej = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        ' Each caption beside its value; the changes and the notice wrap inside the window.
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(536, 20)
        Me.Label1.Name = "Label1"
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Size = New System.Drawing.Size(155, 20)
        Me.Label2.Name = "Label2"
        Me.soft.Location = New System.Drawing.Point(170, 40)
        Me.soft.Size = New System.Drawing.Size(378, 20)
        Me.soft.Name = "soft"
        Me.Label3.Location = New System.Drawing.Point(12, 64)
        Me.Label3.Size = New System.Drawing.Size(155, 20)
        Me.Label3.Name = "Label3"
        Me.ver.Location = New System.Drawing.Point(170, 64)
        Me.ver.Size = New System.Drawing.Size(378, 20)
        Me.ver.Name = "ver"
        Me.Label4.Location = New System.Drawing.Point(12, 88)
        Me.Label4.Size = New System.Drawing.Size(155, 20)
        Me.Label4.Name = "Label4"
        Me.fech.Location = New System.Drawing.Point(170, 88)
        Me.fech.Size = New System.Drawing.Size(378, 20)
        Me.fech.Name = "fech"
        Me.Label5.Location = New System.Drawing.Point(12, 112)
        Me.Label5.Size = New System.Drawing.Size(155, 20)
        Me.Label5.Name = "Label5"
        Me.mej.Location = New System.Drawing.Point(170, 112)
        Me.mej.Size = New System.Drawing.Size(378, 100)
        Me.mej.Name = "mej"
        Me.Label6.Location = New System.Drawing.Point(12, 220)
        Me.Label6.Size = New System.Drawing.Size(536, 45)
        Me.Label6.Name = "Label6"
        Me.Button1.Location = New System.Drawing.Point(12, 272)
        Me.Button1.Size = New System.Drawing.Size(260, 28)
        Me.Button1.Name = "Button1"
        Me.Label7.Location = New System.Drawing.Point(12, 306)
        Me.Label7.Size = New System.Drawing.Size(400, 32)
        Me.Label7.Name = "Label7"
        Me.Button2.Location = New System.Drawing.Point(428, 272)
        Me.Button2.Size = New System.Drawing.Size(120, 28)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cancelar"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.soft)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ver)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.fech)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.mej)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button2)
        '
        'Actualizacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(560, 345)
        Me.Name = "Actualizacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Actualización"
        Me.Label7.Visible = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents soft As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ver As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fech As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents mej As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
