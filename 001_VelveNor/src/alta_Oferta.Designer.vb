<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class alta_Oferta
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
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.fechalistados1 = New System.Windows.Forms.TextBox()
        Me.fechalistados2 = New System.Windows.Forms.TextBox()
        Me.iva = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.nom_art = New System.Windows.Forms.TextBox()
        Me.pc1 = New System.Windows.Forms.TextBox()
        Me.pco1 = New System.Windows.Forms.TextBox()
        Me.ps1 = New System.Windows.Forms.TextBox()
        Me.pso1 = New System.Windows.Forms.TextBox()
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.MC1 = New System.Windows.Forms.MonthCalendar()
        Me.MC2 = New System.Windows.Forms.MonthCalendar()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.ComboBox1.Location = New System.Drawing.Point(500, 10)
        Me.ComboBox1.Size = New System.Drawing.Size(280, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox2.Location = New System.Drawing.Point(135, 10)
        Me.ComboBox2.Size = New System.Drawing.Size(230, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.fechalistados1.Location = New System.Drawing.Point(135, 150)
        Me.fechalistados1.Size = New System.Drawing.Size(100, 20)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados2.Location = New System.Drawing.Point(500, 150)
        Me.fechalistados2.Size = New System.Drawing.Size(100, 20)
        Me.fechalistados2.Name = "fechalistados2"
        Me.iva.Location = New System.Drawing.Point(135, 37)
        Me.iva.Size = New System.Drawing.Size(100, 21)
        Me.iva.Name = "iva"
        Me.iva.Items.AddRange(New Object() {"0", "4", "10", "21"})
        Me.Label1.Location = New System.Drawing.Point(375, 13)
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Articulo"
        Me.Label2.Location = New System.Drawing.Point(10, 153)
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Desde el dia"
        Me.Label3.Location = New System.Drawing.Point(375, 153)
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Hasta el dia"
        Me.Label4.Location = New System.Drawing.Point(135, 70)
        Me.Label4.Size = New System.Drawing.Size(200, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Precio Tarifa 1"
        Me.Label5.Location = New System.Drawing.Point(500, 70)
        Me.Label5.Size = New System.Drawing.Size(200, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Precio Oferta"
        Me.Label6.Location = New System.Drawing.Point(10, 96)
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Precio con Impuestos"
        Me.Label7.Location = New System.Drawing.Point(10, 122)
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Precio sin Impuestos"
        Me.Label8.Location = New System.Drawing.Point(10, 13)
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Familias"
        Me.Label9.Location = New System.Drawing.Point(375, 122)
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Precio sin Impuestos"
        Me.Label10.Location = New System.Drawing.Point(375, 96)
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Precio con Impuestos"
        Me.Label11.Location = New System.Drawing.Point(10, 40)
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Tipo de Impuesto"
        Me.Label12.Location = New System.Drawing.Point(375, 40)
        Me.Label12.Size = New System.Drawing.Size(120, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Descripcion"
        Me.nom_art.Location = New System.Drawing.Point(500, 37)
        Me.nom_art.Size = New System.Drawing.Size(280, 20)
        Me.nom_art.Name = "nom_art"
        Me.pc1.Location = New System.Drawing.Point(135, 93)
        Me.pc1.Size = New System.Drawing.Size(100, 20)
        Me.pc1.Name = "pc1"
        Me.pco1.Location = New System.Drawing.Point(500, 93)
        Me.pco1.Size = New System.Drawing.Size(100, 20)
        Me.pco1.Name = "pco1"
        Me.ps1.Location = New System.Drawing.Point(135, 119)
        Me.ps1.Size = New System.Drawing.Size(100, 20)
        Me.ps1.Name = "ps1"
        Me.pso1.Location = New System.Drawing.Point(500, 119)
        Me.pso1.Size = New System.Drawing.Size(100, 20)
        Me.pso1.Name = "pso1"
        Me.DataGrid4.Location = New System.Drawing.Point(10, 180)
        Me.DataGrid4.Size = New System.Drawing.Size(770, 200)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.MC1.Location = New System.Drawing.Point(135, 172)
        Me.MC1.Name = "MC1"
        Me.MC1.Visible = False
        Me.MC2.Location = New System.Drawing.Point(500, 172)
        Me.MC2.Name = "MC2"
        Me.MC2.Visible = False
        Me.Button1.Location = New System.Drawing.Point(10, 390)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir Oferta"
        Me.Button2.Location = New System.Drawing.Point(630, 390)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Button3.Location = New System.Drawing.Point(166, 390)
        Me.Button3.Size = New System.Drawing.Size(230, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Buscar Ofertas entre esas Fechas"
        Me.Button4.Location = New System.Drawing.Point(402, 390)
        Me.Button4.Size = New System.Drawing.Size(200, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Buscar por Codigo de Barras"
        Me.Controls.Add(Me.MC1)
        Me.Controls.Add(Me.MC2)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox1, Me.ComboBox2, Me.fechalistados1, Me.fechalistados2, Me.iva, Me.Label1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.nom_art, Me.pc1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pco1, Me.ps1, Me.pso1, Me.DataGrid4, Me.Button1, Me.Button2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button3, Me.Button4})
        Me.ClientSize = New System.Drawing.Size(790, 426)
        Me.Name = "alta_Oferta"
        Me.Text = "Ofertas"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents fechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents fechalistados2 As System.Windows.Forms.TextBox
    Friend WithEvents iva As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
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
    Friend WithEvents nom_art As System.Windows.Forms.TextBox
    Friend WithEvents pc1 As System.Windows.Forms.TextBox
    Friend WithEvents pco1 As System.Windows.Forms.TextBox
    Friend WithEvents ps1 As System.Windows.Forms.TextBox
    Friend WithEvents pso1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents MC1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents MC2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
