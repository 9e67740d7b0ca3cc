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
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Size = New System.Drawing.Size(380, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 36)
        Me.Label2.Size = New System.Drawing.Size(380, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        '
        'soft
        '
        Me.soft.Location = New System.Drawing.Point(12, 64)
        Me.soft.Size = New System.Drawing.Size(380, 22)
        Me.soft.Name = "soft"
        Me.soft.AutoSize = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 92)
        Me.Label3.Size = New System.Drawing.Size(380, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        '
        'ver
        '
        Me.ver.Location = New System.Drawing.Point(12, 120)
        Me.ver.Size = New System.Drawing.Size(380, 22)
        Me.ver.Name = "ver"
        Me.ver.AutoSize = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 148)
        Me.Label4.Size = New System.Drawing.Size(380, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        '
        'fech
        '
        Me.fech.Location = New System.Drawing.Point(12, 176)
        Me.fech.Size = New System.Drawing.Size(380, 22)
        Me.fech.Name = "fech"
        Me.fech.AutoSize = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 204)
        Me.Label5.Size = New System.Drawing.Size(380, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        '
        'mej
        '
        Me.mej.Location = New System.Drawing.Point(12, 232)
        Me.mej.Size = New System.Drawing.Size(380, 22)
        Me.mej.Name = "mej"
        Me.mej.AutoSize = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 260)
        Me.Label6.Size = New System.Drawing.Size(380, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 288)
        Me.Button1.Size = New System.Drawing.Size(200, 22)
        Me.Button1.Name = "Button1"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 316)
        Me.Label7.Size = New System.Drawing.Size(380, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.AutoSize = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 344)
        Me.Button2.Size = New System.Drawing.Size(200, 22)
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
        Me.ClientSize = New System.Drawing.Size(420, 412)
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
