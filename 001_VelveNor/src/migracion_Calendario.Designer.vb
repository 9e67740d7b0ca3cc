<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class migracion_Calendario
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
        Me.calendario = New System.Windows.Forms.ComboBox()
        Me.cod_calendario = New System.Windows.Forms.TextBox()
        Me.año_Calendario = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.calendario2 = New System.Windows.Forms.ComboBox()
        Me.cod_Calendario2 = New System.Windows.Forms.TextBox()
        Me.año_calendario2 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Size = New System.Drawing.Size(380, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Calendario origen"
        '
        'calendario
        '
        Me.calendario.Location = New System.Drawing.Point(12, 36)
        Me.calendario.Size = New System.Drawing.Size(200, 22)
        Me.calendario.Name = "calendario"
        Me.calendario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cod_calendario
        '
        Me.cod_calendario.Location = New System.Drawing.Point(12, 64)
        Me.cod_calendario.Size = New System.Drawing.Size(200, 22)
        Me.cod_calendario.Name = "cod_calendario"
        '
        'año_Calendario
        '
        Me.año_Calendario.Location = New System.Drawing.Point(12, 92)
        Me.año_Calendario.Size = New System.Drawing.Size(200, 22)
        Me.año_Calendario.Name = "año_Calendario"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 120)
        Me.Label2.Size = New System.Drawing.Size(380, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Calendario destino"
        '
        'calendario2
        '
        Me.calendario2.Location = New System.Drawing.Point(12, 148)
        Me.calendario2.Size = New System.Drawing.Size(200, 22)
        Me.calendario2.Name = "calendario2"
        Me.calendario2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cod_Calendario2
        '
        Me.cod_Calendario2.Location = New System.Drawing.Point(12, 176)
        Me.cod_Calendario2.Size = New System.Drawing.Size(200, 22)
        Me.cod_Calendario2.Name = "cod_Calendario2"
        '
        'año_calendario2
        '
        Me.año_calendario2.Location = New System.Drawing.Point(12, 204)
        Me.año_calendario2.Size = New System.Drawing.Size(200, 22)
        Me.año_calendario2.Name = "año_calendario2"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 232)
        Me.Button1.Size = New System.Drawing.Size(200, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Migrar"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 260)
        Me.Button2.Size = New System.Drawing.Size(200, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.calendario)
        Me.Controls.Add(Me.cod_calendario)
        Me.Controls.Add(Me.año_Calendario)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.calendario2)
        Me.Controls.Add(Me.cod_Calendario2)
        Me.Controls.Add(Me.año_calendario2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        '
        'migracion_Calendario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(420, 328)
        Me.Name = "migracion_Calendario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Migración de Calendario"
        Me.calendario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.calendario2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents calendario As System.Windows.Forms.ComboBox
    Friend WithEvents cod_calendario As System.Windows.Forms.TextBox
    Friend WithEvents año_Calendario As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents calendario2 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario2 As System.Windows.Forms.TextBox
    Friend WithEvents año_calendario2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
