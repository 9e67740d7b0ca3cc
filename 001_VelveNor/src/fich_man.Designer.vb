<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fich_man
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
        Me.usuarioslistados = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fechalistados3 = New System.Windows.Forms.DateTimePicker()
        Me.hora = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.linci = New System.Windows.Forms.ComboBox()
        Me.linci2 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fechalistados4 = New System.Windows.Forms.DateTimePicker()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.DGinci = New System.Windows.Forms.DataGridView()
        Me.Button5 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGinci, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(380, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Usuario"
        '
        'usuarioslistados
        '
        Me.usuarioslistados.Location = New System.Drawing.Point(12, 32)
        Me.usuarioslistados.Size = New System.Drawing.Size(306, 22)
        Me.usuarioslistados.Name = "usuarioslistados"
        Me.usuarioslistados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Size = New System.Drawing.Size(380, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Fecha / Hora del fichaje o incidencia"
        '
        'fechalistados3
        '
        Me.fechalistados3.Location = New System.Drawing.Point(12, 84)
        Me.fechalistados3.Size = New System.Drawing.Size(150, 22)
        Me.fechalistados3.Name = "fechalistados3"
        Me.fechalistados3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.fechalistados3.CustomFormat = "yyyy-MM-dd"
        '
        'hora
        '
        Me.hora.Location = New System.Drawing.Point(168, 84)
        Me.hora.Size = New System.Drawing.Size(150, 22)
        Me.hora.Name = "hora"
        Me.hora.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.hora.CustomFormat = "yyyy-MM-dd"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 116)
        Me.Label3.Size = New System.Drawing.Size(380, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Incidencia / Incidencia temporal"
        '
        'linci
        '
        Me.linci.Location = New System.Drawing.Point(12, 136)
        Me.linci.Size = New System.Drawing.Size(150, 22)
        Me.linci.Name = "linci"
        Me.linci.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'linci2
        '
        Me.linci2.Location = New System.Drawing.Point(168, 136)
        Me.linci2.Size = New System.Drawing.Size(150, 22)
        Me.linci2.Name = "linci2"
        Me.linci2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 170)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Fichar Entrada"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(168, 170)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Fichar Salida"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 202)
        Me.Button3.Size = New System.Drawing.Size(150, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Iniciar Incidencia"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(168, 202)
        Me.Button4.Size = New System.Drawing.Size(150, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Finalizar Incidencia"
        '
        'DataGridView1
        '
        Me.DataGridView1.Location = New System.Drawing.Point(336, 12)
        Me.DataGridView1.Size = New System.Drawing.Size(480, 150)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(336, 175)
        Me.Label4.Size = New System.Drawing.Size(380, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Incidencias hasta"
        '
        'fechalistados4
        '
        Me.fechalistados4.Location = New System.Drawing.Point(440, 172)
        Me.fechalistados4.Size = New System.Drawing.Size(150, 22)
        Me.fechalistados4.Name = "fechalistados4"
        Me.fechalistados4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.fechalistados4.CustomFormat = "yyyy-MM-dd"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(600, 170)
        Me.Button6.Size = New System.Drawing.Size(150, 26)
        Me.Button6.Name = "Button6"
        Me.Button6.Text = "Buscar Incidencias"
        '
        'DGinci
        '
        Me.DGinci.Location = New System.Drawing.Point(336, 204)
        Me.DGinci.Size = New System.Drawing.Size(480, 150)
        Me.DGinci.Name = "DGinci"
        Me.DGinci.AllowUserToAddRows = False
        Me.DGinci.AllowUserToDeleteRows = False
        Me.DGinci.ReadOnly = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(666, 362)
        Me.Button5.Size = New System.Drawing.Size(150, 26)
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "Cerrar"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.usuarioslistados)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fechalistados3)
        Me.Controls.Add(Me.hora)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.linci)
        Me.Controls.Add(Me.linci2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.fechalistados4)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.DGinci)
        Me.Controls.Add(Me.Button5)
        '
        'fich_man
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(828, 400)
        Me.Name = "fich_man"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Fichajes e Incidencias Manuales"
        Me.hora.CustomFormat = "HH:mm:ss"
        Me.hora.ShowUpDown = True
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGinci, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents usuarioslistados As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fechalistados3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents hora As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents linci As System.Windows.Forms.ComboBox
    Friend WithEvents linci2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fechalistados4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents DGinci As System.Windows.Forms.DataGridView
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
