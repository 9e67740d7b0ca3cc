<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inicio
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.version = New System.Windows.Forms.Label()
        Me.REGISTRADOA = New System.Windows.Forms.Label()
        Me.nmaquina = New System.Windows.Forms.Label()
        Me.nserie = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Size = New System.Drawing.Size(380, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Control de Acceso y Presencia PRO 2"
        '
        'version
        '
        Me.version.Location = New System.Drawing.Point(12, 36)
        Me.version.Size = New System.Drawing.Size(380, 22)
        Me.version.Name = "version"
        Me.version.AutoSize = True
        '
        'REGISTRADOA
        '
        Me.REGISTRADOA.Location = New System.Drawing.Point(12, 64)
        Me.REGISTRADOA.Size = New System.Drawing.Size(380, 22)
        Me.REGISTRADOA.Name = "REGISTRADOA"
        Me.REGISTRADOA.AutoSize = True
        '
        'nmaquina
        '
        Me.nmaquina.Location = New System.Drawing.Point(12, 92)
        Me.nmaquina.Size = New System.Drawing.Size(380, 22)
        Me.nmaquina.Name = "nmaquina"
        Me.nmaquina.AutoSize = True
        '
        'nserie
        '
        Me.nserie.Location = New System.Drawing.Point(12, 120)
        Me.nserie.Size = New System.Drawing.Size(380, 22)
        Me.nserie.Name = "nserie"
        Me.nserie.AutoSize = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.version)
        Me.Controls.Add(Me.REGISTRADOA)
        Me.Controls.Add(Me.nmaquina)
        Me.Controls.Add(Me.nserie)
        '
        'inicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(420, 188)
        Me.Name = "inicio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Iniciando"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents version As System.Windows.Forms.Label
    Friend WithEvents REGISTRADOA As System.Windows.Forms.Label
    Friend WithEvents nmaquina As System.Windows.Forms.Label
    Friend WithEvents nserie As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
