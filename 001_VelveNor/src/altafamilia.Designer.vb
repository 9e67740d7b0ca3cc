<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class altafamilia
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
        Me.cod = New System.Windows.Forms.TextBox()
        Me.desc = New System.Windows.Forms.TextBox()
        Me.ps = New System.Windows.Forms.TextBox()
        Me.pc = New System.Windows.Forms.TextBox()
        Me.iva = New System.Windows.Forms.ComboBox()
        Me.cobro_unico = New System.Windows.Forms.TextBox()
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
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.mostrar_carta = New System.Windows.Forms.TextBox()
        Me.pag = New System.Windows.Forms.TextBox()
        Me.pos = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        Me.cobro_unico.Location = New System.Drawing.Point(10, 10)
        Me.cobro_unico.Size = New System.Drawing.Size(150, 20)
        Me.cobro_unico.Name = "cobro_unico"
        Me.cobro_unico.Visible = False
        Me.Label2.Location = New System.Drawing.Point(10, 13)
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Codigo Interno"
        Me.Label3.Location = New System.Drawing.Point(322, 10)
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Visible = False
        Me.Label3.Text = "Referencia"
        Me.Label4.Location = New System.Drawing.Point(10, 39)
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Descripción"
        Me.Label5.Location = New System.Drawing.Point(10, 36)
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Visible = False
        Me.Label5.Text = "Ruta Imagen:"
        Me.Label6.Location = New System.Drawing.Point(10, 65)
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Página"
        Me.Label7.Location = New System.Drawing.Point(230, 65)
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Posición"
        Me.Label8.Location = New System.Drawing.Point(10, 117)
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.AutoSize = True
        Me.Label8.Text = "Precio con Impuestos"
        Me.Label9.Location = New System.Drawing.Point(10, 91)
        Me.Label9.Size = New System.Drawing.Size(150, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.AutoSize = True
        Me.Label9.Text = "Precio sin Impuestos"
        Me.Label10.Location = New System.Drawing.Point(166, 62)
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Visible = False
        Me.Label10.Text = "Grupo de Familias"
        Me.Label11.Location = New System.Drawing.Point(10, 143)
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.AutoSize = True
        Me.Label11.Text = "Tipo de Impuesto"
        Me.Label12.Location = New System.Drawing.Point(478, 62)
        Me.Label12.Size = New System.Drawing.Size(150, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Visible = False
        Me.Label12.Text = "Codigo de Barras Especial (CCCCCC):"
        Me.Label14.Location = New System.Drawing.Point(10, 88)
        Me.Label14.Size = New System.Drawing.Size(150, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Visible = False
        Me.Label14.Text = "D = Digito Especial Familia"
        Me.Label15.Location = New System.Drawing.Point(166, 88)
        Me.Label15.Size = New System.Drawing.Size(150, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Visible = False
        Me.Label15.Text = "C = Codigo Barras Especial"
        Me.Label16.Location = New System.Drawing.Point(322, 88)
        Me.Label16.Size = New System.Drawing.Size(150, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Visible = False
        Me.Label16.Text = "P = Precio Compra (dos decimales)"
        Me.mostrar_carta.Location = New System.Drawing.Point(478, 88)
        Me.mostrar_carta.Size = New System.Drawing.Size(150, 20)
        Me.mostrar_carta.Name = "mostrar_carta"
        Me.mostrar_carta.Visible = False
        Me.pag.Location = New System.Drawing.Point(150, 62)
        Me.pag.Size = New System.Drawing.Size(60, 20)
        Me.pag.Name = "pag"
        Me.pos.Location = New System.Drawing.Point(300, 62)
        Me.pos.Size = New System.Drawing.Size(60, 20)
        Me.pos.Name = "pos"
        Me.Button1.Location = New System.Drawing.Point(322, 114)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Visible = False
        Me.Button1.Text = "Seleccionar Imagen"
        Me.Button2.Location = New System.Drawing.Point(10, 175)
        Me.Button2.Size = New System.Drawing.Size(120, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Guardar"
        Me.Button3.Location = New System.Drawing.Point(280, 175)
        Me.Button3.Size = New System.Drawing.Size(120, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Cancelar"
        Me.GroupBox1.Location = New System.Drawing.Point(10, 178)
        Me.GroupBox1.Size = New System.Drawing.Size(740, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Visible = False
        Me.GroupBox1.Text = "Detalles del cobro unico"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cobro_unico, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label14, Me.Label15, Me.Label16, Me.mostrar_carta, Me.pag, Me.pos})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button1, Me.Button2, Me.Button3, Me.GroupBox1})
        Me.cod.Location = New System.Drawing.Point(150, 10)
        Me.cod.Size = New System.Drawing.Size(60, 20)
        Me.cod.Name = "cod"
        Me.desc.Location = New System.Drawing.Point(150, 36)
        Me.desc.Size = New System.Drawing.Size(250, 20)
        Me.desc.Name = "desc"
        Me.ps.Location = New System.Drawing.Point(150, 88)
        Me.ps.Size = New System.Drawing.Size(80, 20)
        Me.ps.Name = "ps"
        Me.pc.Location = New System.Drawing.Point(150, 114)
        Me.pc.Size = New System.Drawing.Size(80, 20)
        Me.pc.Name = "pc"
        Me.iva.Location = New System.Drawing.Point(150, 140)
        Me.iva.Size = New System.Drawing.Size(80, 21)
        Me.iva.Name = "iva"
        Me.iva.Items.AddRange(New Object() {"0", "4", "10", "21"})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cod, Me.desc, Me.ps, Me.pc, Me.iva})
        Me.ClientSize = New System.Drawing.Size(420, 212)
        Me.Name = "altafamilia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Nueva Familia"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents cobro_unico As System.Windows.Forms.TextBox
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
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents mostrar_carta As System.Windows.Forms.TextBox
    Friend WithEvents pag As System.Windows.Forms.TextBox
    Friend WithEvents pos As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents desc As System.Windows.Forms.TextBox
    Friend WithEvents ps As System.Windows.Forms.TextBox
    Friend WithEvents pc As System.Windows.Forms.TextBox
    Friend WithEvents iva As System.Windows.Forms.ComboBox
End Class
