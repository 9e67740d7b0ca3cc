<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ausencias_de_usuarios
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
        Me.fechalistados1 = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Size = New System.Drawing.Size(380, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Usuarios sin accesos desde"
        '
        'fechalistados1
        '
        Me.fechalistados1.Location = New System.Drawing.Point(12, 36)
        Me.fechalistados1.Size = New System.Drawing.Size(200, 22)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.fechalistados1.CustomFormat = "yyyy-MM-dd"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 64)
        Me.Button1.Size = New System.Drawing.Size(200, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Buscar"
        '
        'DataGrid4
        '
        Me.DataGrid4.Location = New System.Drawing.Point(12, 92)
        Me.DataGrid4.Size = New System.Drawing.Size(380, 150)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.AllowUserToAddRows = False
        Me.DataGrid4.AllowUserToDeleteRows = False
        Me.DataGrid4.ReadOnly = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 248)
        Me.Button2.Size = New System.Drawing.Size(200, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Exportar a Excel"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 276)
        Me.Button3.Size = New System.Drawing.Size(200, 22)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Cerrar"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fechalistados1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGrid4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        '
        'Ausencias_de_usuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(420, 344)
        Me.Name = "Ausencias_de_usuarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ausencias de usuarios"
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fechalistados1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
