<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ventana_RFID_Activa_3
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
        Me.components = New System.ComponentModel.Container()
        Me.e_p1 = New System.Windows.Forms.Panel()
        Me.desc1 = New System.Windows.Forms.Label()
        Me.e_p2 = New System.Windows.Forms.Panel()
        Me.desc2 = New System.Windows.Forms.Label()
        Me.e_p3 = New System.Windows.Forms.Panel()
        Me.desc3 = New System.Windows.Forms.Label()
        Me.e_p4 = New System.Windows.Forms.Panel()
        Me.desc4 = New System.Windows.Forms.Label()
        Me.e_p5 = New System.Windows.Forms.Panel()
        Me.desc5 = New System.Windows.Forms.Label()
        Me.e_p6 = New System.Windows.Forms.Panel()
        Me.desc6 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'e_p1
        '
        Me.e_p1.Location = New System.Drawing.Point(12, 8)
        Me.e_p1.Size = New System.Drawing.Size(24, 24)
        Me.e_p1.Name = "e_p1"
        '
        'desc1
        '
        Me.desc1.Location = New System.Drawing.Point(12, 38)
        Me.desc1.Size = New System.Drawing.Size(380, 22)
        Me.desc1.Name = "desc1"
        Me.desc1.AutoSize = True
        '
        'e_p2
        '
        Me.e_p2.Location = New System.Drawing.Point(12, 66)
        Me.e_p2.Size = New System.Drawing.Size(24, 24)
        Me.e_p2.Name = "e_p2"
        '
        'desc2
        '
        Me.desc2.Location = New System.Drawing.Point(12, 96)
        Me.desc2.Size = New System.Drawing.Size(380, 22)
        Me.desc2.Name = "desc2"
        Me.desc2.AutoSize = True
        '
        'e_p3
        '
        Me.e_p3.Location = New System.Drawing.Point(12, 124)
        Me.e_p3.Size = New System.Drawing.Size(24, 24)
        Me.e_p3.Name = "e_p3"
        '
        'desc3
        '
        Me.desc3.Location = New System.Drawing.Point(12, 154)
        Me.desc3.Size = New System.Drawing.Size(380, 22)
        Me.desc3.Name = "desc3"
        Me.desc3.AutoSize = True
        '
        'e_p4
        '
        Me.e_p4.Location = New System.Drawing.Point(12, 182)
        Me.e_p4.Size = New System.Drawing.Size(24, 24)
        Me.e_p4.Name = "e_p4"
        '
        'desc4
        '
        Me.desc4.Location = New System.Drawing.Point(12, 212)
        Me.desc4.Size = New System.Drawing.Size(380, 22)
        Me.desc4.Name = "desc4"
        Me.desc4.AutoSize = True
        '
        'e_p5
        '
        Me.e_p5.Location = New System.Drawing.Point(12, 240)
        Me.e_p5.Size = New System.Drawing.Size(24, 24)
        Me.e_p5.Name = "e_p5"
        '
        'desc5
        '
        Me.desc5.Location = New System.Drawing.Point(12, 270)
        Me.desc5.Size = New System.Drawing.Size(380, 22)
        Me.desc5.Name = "desc5"
        Me.desc5.AutoSize = True
        '
        'e_p6
        '
        Me.e_p6.Location = New System.Drawing.Point(12, 298)
        Me.e_p6.Size = New System.Drawing.Size(24, 24)
        Me.e_p6.Name = "e_p6"
        '
        'desc6
        '
        Me.desc6.Location = New System.Drawing.Point(12, 328)
        Me.desc6.Size = New System.Drawing.Size(380, 22)
        Me.desc6.Name = "desc6"
        Me.desc6.AutoSize = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        Me.Controls.Add(Me.e_p1)
        Me.Controls.Add(Me.desc1)
        Me.Controls.Add(Me.e_p2)
        Me.Controls.Add(Me.desc2)
        Me.Controls.Add(Me.e_p3)
        Me.Controls.Add(Me.desc3)
        Me.Controls.Add(Me.e_p4)
        Me.Controls.Add(Me.desc4)
        Me.Controls.Add(Me.e_p5)
        Me.Controls.Add(Me.desc5)
        Me.Controls.Add(Me.e_p6)
        Me.Controls.Add(Me.desc6)
        '
        'Ventana_RFID_Activa_3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(420, 396)
        Me.Name = "Ventana_RFID_Activa_3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RFID Activa"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents e_p1 As System.Windows.Forms.Panel
    Friend WithEvents desc1 As System.Windows.Forms.Label
    Friend WithEvents e_p2 As System.Windows.Forms.Panel
    Friend WithEvents desc2 As System.Windows.Forms.Label
    Friend WithEvents e_p3 As System.Windows.Forms.Panel
    Friend WithEvents desc3 As System.Windows.Forms.Label
    Friend WithEvents e_p4 As System.Windows.Forms.Panel
    Friend WithEvents desc4 As System.Windows.Forms.Label
    Friend WithEvents e_p5 As System.Windows.Forms.Panel
    Friend WithEvents desc5 As System.Windows.Forms.Label
    Friend WithEvents e_p6 As System.Windows.Forms.Panel
    Friend WithEvents desc6 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
