<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bienv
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
        Me.entrada = New System.Windows.Forms.PictureBox()
        Me.salida = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'entrada
        '
        Me.entrada.Location = New System.Drawing.Point(12, 8)
        Me.entrada.Size = New System.Drawing.Size(200, 48)
        Me.entrada.Name = "entrada"
        '
        'salida
        '
        Me.salida.Location = New System.Drawing.Point(12, 62)
        Me.salida.Size = New System.Drawing.Size(200, 48)
        Me.salida.Name = "salida"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(12, 116)
        Me.PictureBox2.Size = New System.Drawing.Size(200, 48)
        Me.PictureBox2.Name = "PictureBox2"
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        Me.Controls.Add(Me.entrada)
        Me.Controls.Add(Me.salida)
        Me.Controls.Add(Me.PictureBox2)
        '
        'bienv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(420, 210)
        Me.Name = "bienv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bienvenido"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents entrada As System.Windows.Forms.PictureBox
    Friend WithEvents salida As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
