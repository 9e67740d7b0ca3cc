<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kiosko_configuracion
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(200, 150)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(400, 100)
        Me.Button1.Text = "Configuracion del Terminal"
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(200, 300)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(400, 100)
        Me.Button2.Text = "Atras"
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Kiosko_configuracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Kiosko_configuracion"
        Me.Text = "Configuracion Kiosko"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
