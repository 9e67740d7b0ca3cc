<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class altaingredientes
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
        Me.desc = New System.Windows.Forms.TextBox()
        Me.stock = New System.Windows.Forms.TextBox()
        Me.ps1 = New System.Windows.Forms.TextBox()
        Me.pc1 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.avisar = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.cod = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        ' Shown: the next code and the boxes the save reads (descripcion, stock, ps1, pc1, iva);
        ' the rest is written by nothing and stays out of sight.
        Me.Label2.Location = New System.Drawing.Point(10, 15)
        Me.Label2.Size = New System.Drawing.Size(140, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Codigo Interno"
        Me.cod.Location = New System.Drawing.Point(155, 12)
        Me.cod.Size = New System.Drawing.Size(100, 20)
        Me.cod.Name = "cod"
        Me.Label4.Location = New System.Drawing.Point(10, 43)
        Me.Label4.Size = New System.Drawing.Size(140, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Descripción"
        Me.desc.Location = New System.Drawing.Point(155, 40)
        Me.desc.Size = New System.Drawing.Size(300, 20)
        Me.desc.Name = "desc"
        Me.Label6.Location = New System.Drawing.Point(10, 71)
        Me.Label6.Size = New System.Drawing.Size(140, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Stock"
        Me.stock.Location = New System.Drawing.Point(155, 68)
        Me.stock.Size = New System.Drawing.Size(100, 20)
        Me.stock.Name = "stock"
        Me.Label9.Location = New System.Drawing.Point(10, 99)
        Me.Label9.Size = New System.Drawing.Size(140, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Precio sin Impuestos"
        Me.ps1.Location = New System.Drawing.Point(155, 96)
        Me.ps1.Size = New System.Drawing.Size(100, 20)
        Me.ps1.Name = "ps1"
        Me.Label10.Location = New System.Drawing.Point(10, 127)
        Me.Label10.Size = New System.Drawing.Size(140, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Precio con Impuestos"
        Me.pc1.Location = New System.Drawing.Point(155, 124)
        Me.pc1.Size = New System.Drawing.Size(100, 20)
        Me.pc1.Name = "pc1"
        Me.Label21.Location = New System.Drawing.Point(265, 99)
        Me.Label21.Size = New System.Drawing.Size(195, 45)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "El precio del Ingrediente unicamente " & vbCrLf & "se suma en articulos combinados."
        Me.Label11.Location = New System.Drawing.Point(10, 155)
        Me.Label11.Size = New System.Drawing.Size(140, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Tipo de Impuesto"
        Me.ComboBox1.Location = New System.Drawing.Point(155, 152)
        Me.ComboBox1.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Items.AddRange(New Object() {"0", "4", "10", "21"})
        Me.Button2.Location = New System.Drawing.Point(155, 190)
        Me.Button2.Size = New System.Drawing.Size(120, 28)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Guardar"
        Me.Button4.Location = New System.Drawing.Point(335, 190)
        Me.Button4.Size = New System.Drawing.Size(120, 28)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Cerrar"
        Me.avisar.Name = "avisar"
        Me.avisar.Visible = False
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "Activo"
        Me.CheckBox1.Visible = False
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Referencia"
        Me.Label3.Visible = False
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Ruta Imagen"
        Me.Label5.Visible = False
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Stock Minimo"
        Me.Label7.Visible = False
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Tarifa"
        Me.Label8.Visible = False
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Local"
        Me.Label31.Visible = False
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Seleccionar Imagen"
        Me.Button1.Visible = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.avisar, Me.CheckBox1, Me.cod, Me.Label2, Me.Label3, Me.Label4})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label11, Me.Label21, Me.Label31, Me.Button1, Me.Button2, Me.Button4})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.desc, Me.stock, Me.ps1, Me.pc1, Me.ComboBox1})
        Me.ClientSize = New System.Drawing.Size(470, 230)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "altaingredientes"
        Me.Text = "Nuevo Ingrediente"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents avisar As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents desc As System.Windows.Forms.TextBox
    Friend WithEvents stock As System.Windows.Forms.TextBox
    Friend WithEvents ps1 As System.Windows.Forms.TextBox
    Friend WithEvents pc1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
End Class
