<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class listacc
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fechalistados2 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dep = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.sec = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.usuarioslistados = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.codigo_acc = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Size = New System.Drawing.Size(380, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Desde"
        '
        'fechalistados1
        '
        Me.fechalistados1.Location = New System.Drawing.Point(12, 36)
        Me.fechalistados1.Size = New System.Drawing.Size(200, 22)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.fechalistados1.CustomFormat = "yyyy-MM-dd"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Size = New System.Drawing.Size(380, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Hasta"
        '
        'fechalistados2
        '
        Me.fechalistados2.Location = New System.Drawing.Point(12, 92)
        Me.fechalistados2.Size = New System.Drawing.Size(200, 22)
        Me.fechalistados2.Name = "fechalistados2"
        Me.fechalistados2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.fechalistados2.CustomFormat = "yyyy-MM-dd"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 120)
        Me.Label3.Size = New System.Drawing.Size(380, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Departamento"
        '
        'dep
        '
        Me.dep.Location = New System.Drawing.Point(12, 148)
        Me.dep.Size = New System.Drawing.Size(200, 22)
        Me.dep.Name = "dep"
        Me.dep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 176)
        Me.Label4.Size = New System.Drawing.Size(380, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Sección"
        '
        'sec
        '
        Me.sec.Location = New System.Drawing.Point(12, 204)
        Me.sec.Size = New System.Drawing.Size(200, 22)
        Me.sec.Name = "sec"
        Me.sec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 232)
        Me.Label5.Size = New System.Drawing.Size(380, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Usuario"
        '
        'usuarioslistados
        '
        Me.usuarioslistados.Location = New System.Drawing.Point(12, 260)
        Me.usuarioslistados.Size = New System.Drawing.Size(200, 22)
        Me.usuarioslistados.Name = "usuarioslistados"
        Me.usuarioslistados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 288)
        Me.Button1.Size = New System.Drawing.Size(200, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Buscar"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 316)
        Me.Label6.Size = New System.Drawing.Size(380, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Codigo de Acceso"
        '
        'codigo_acc
        '
        Me.codigo_acc.Location = New System.Drawing.Point(12, 344)
        Me.codigo_acc.Size = New System.Drawing.Size(200, 22)
        Me.codigo_acc.Name = "codigo_acc"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 372)
        Me.Button3.Size = New System.Drawing.Size(200, 22)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Buscar por Codigo"
        '
        'DataGrid4
        '
        Me.DataGrid4.Location = New System.Drawing.Point(12, 400)
        Me.DataGrid4.Size = New System.Drawing.Size(380, 150)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.AllowUserToAddRows = False
        Me.DataGrid4.AllowUserToDeleteRows = False
        Me.DataGrid4.ReadOnly = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 556)
        Me.Button2.Size = New System.Drawing.Size(200, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Exportar a Excel"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(12, 584)
        Me.Button4.Size = New System.Drawing.Size(200, 22)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Cerrar"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fechalistados1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fechalistados2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dep)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.sec)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.usuarioslistados)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.codigo_acc)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.DataGrid4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button4)
        '
        'listacc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(420, 652)
        Me.Name = "listacc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listado de Accesos"
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fechalistados1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fechalistados2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dep As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents sec As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents usuarioslistados As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents codigo_acc As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
