<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Maquinas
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
        Me.depsec = New System.Windows.Forms.ComboBox()
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'depsec
        '
        Me.depsec.Location = New System.Drawing.Point(10, 10)
        Me.depsec.Name = "depsec"
        Me.depsec.Size = New System.Drawing.Size(300, 21)
        Me.depsec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'DataGrid4
        '
        Me.DataGrid4.Location = New System.Drawing.Point(10, 40)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.Size = New System.Drawing.Size(580, 310)
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.AllowUserToAddRows = False
        Me.DataGrid4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 365)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 40)
        Me.Button1.Text = "Añadir"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(140, 365)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 40)
        Me.Button2.Text = "Modificar"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(270, 365)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 40)
        Me.Button3.Text = "Eliminar"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(470, 365)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 40)
        Me.Button4.Text = "Cerrar"
        '
        'Maquinas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 420)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGrid4)
        Me.Controls.Add(Me.depsec)
        Me.Name = "Maquinas"
        Me.Text = "Maquinas"
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents depsec As System.Windows.Forms.ComboBox
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
