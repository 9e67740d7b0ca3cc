<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class listclie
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
        Me.apellidos = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.direccion = New System.Windows.Forms.TextBox()
        Me.DNI = New System.Windows.Forms.TextBox()
        Me.email = New System.Windows.Forms.TextBox()
        Me.imagenred = New System.Windows.Forms.PictureBox()
        Me.NCUENTA = New System.Windows.Forms.TextBox()
        Me.nom2 = New System.Windows.Forms.TextBox()
        Me.nombre = New System.Windows.Forms.TextBox()
        Me.ntarjeta = New System.Windows.Forms.TextBox()
        Me.pw1 = New System.Windows.Forms.TextBox()
        Me.Tcli = New System.Windows.Forms.ComboBox()
        Me.telefono = New System.Windows.Forms.TextBox()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.modi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.apellidos.Location = New System.Drawing.Point(10, 10)
        Me.apellidos.Size = New System.Drawing.Size(150, 20)
        Me.apellidos.Name = "apellidos"
        Me.CheckBox1.Location = New System.Drawing.Point(166, 10)
        Me.CheckBox1.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "CheckBox1"
        Me.direccion.Location = New System.Drawing.Point(322, 10)
        Me.direccion.Size = New System.Drawing.Size(150, 20)
        Me.direccion.Name = "direccion"
        Me.DNI.Location = New System.Drawing.Point(478, 10)
        Me.DNI.Size = New System.Drawing.Size(150, 20)
        Me.DNI.Name = "DNI"
        Me.email.Location = New System.Drawing.Point(10, 36)
        Me.email.Size = New System.Drawing.Size(150, 20)
        Me.email.Name = "email"
        Me.imagenred.Location = New System.Drawing.Point(166, 36)
        Me.imagenred.Size = New System.Drawing.Size(100, 100)
        Me.imagenred.Name = "imagenred"
        Me.NCUENTA.Location = New System.Drawing.Point(272, 36)
        Me.NCUENTA.Size = New System.Drawing.Size(150, 20)
        Me.NCUENTA.Name = "NCUENTA"
        Me.nom2.Location = New System.Drawing.Point(428, 36)
        Me.nom2.Size = New System.Drawing.Size(150, 20)
        Me.nom2.Name = "nom2"
        Me.nombre.Location = New System.Drawing.Point(584, 36)
        Me.nombre.Size = New System.Drawing.Size(150, 20)
        Me.nombre.Name = "nombre"
        Me.ntarjeta.Location = New System.Drawing.Point(10, 142)
        Me.ntarjeta.Size = New System.Drawing.Size(150, 20)
        Me.ntarjeta.Name = "ntarjeta"
        Me.pw1.Location = New System.Drawing.Point(166, 142)
        Me.pw1.Size = New System.Drawing.Size(150, 20)
        Me.pw1.Name = "pw1"
        Me.Tcli.Location = New System.Drawing.Point(322, 142)
        Me.Tcli.Size = New System.Drawing.Size(150, 21)
        Me.Tcli.Name = "Tcli"
        Me.telefono.Location = New System.Drawing.Point(478, 142)
        Me.telefono.Size = New System.Drawing.Size(150, 20)
        Me.telefono.Name = "telefono"
        Me.DataGrid1.Location = New System.Drawing.Point(10, 169)
        Me.DataGrid1.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.modi.Location = New System.Drawing.Point(10, 375)
        Me.modi.Size = New System.Drawing.Size(150, 26)
        Me.modi.Name = "modi"
        Me.modi.Text = "Modificar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.apellidos, Me.CheckBox1, Me.direccion, Me.DNI, Me.email, Me.imagenred})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.NCUENTA, Me.nom2, Me.nombre, Me.ntarjeta, Me.pw1, Me.Tcli})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.telefono, Me.DataGrid1, Me.modi})
        Me.ClientSize = New System.Drawing.Size(790, 411)
        Me.Name = "listclie"
        Me.Text = "Clientes"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents apellidos As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents direccion As System.Windows.Forms.TextBox
    Friend WithEvents DNI As System.Windows.Forms.TextBox
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents imagenred As System.Windows.Forms.PictureBox
    Friend WithEvents NCUENTA As System.Windows.Forms.TextBox
    Friend WithEvents nom2 As System.Windows.Forms.TextBox
    Friend WithEvents nombre As System.Windows.Forms.TextBox
    Friend WithEvents ntarjeta As System.Windows.Forms.TextBox
    Friend WithEvents pw1 As System.Windows.Forms.TextBox
    Friend WithEvents Tcli As System.Windows.Forms.ComboBox
    Friend WithEvents telefono As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents modi As System.Windows.Forms.Button
End Class
