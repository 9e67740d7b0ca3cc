<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class altaarticulo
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
        Me.Fabricante = New System.Windows.Forms.TextBox()
        Me.codigo_de_barras = New System.Windows.Forms.TextBox()
        Me.medida = New System.Windows.Forms.TextBox()
        Me.ps1 = New System.Windows.Forms.TextBox()
        Me.pc1 = New System.Windows.Forms.TextBox()
        Me.PAG = New System.Windows.Forms.TextBox()
        Me.POS = New System.Windows.Forms.TextBox()
        Me.cant_ingre = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.cod = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.fam1 = New System.Windows.Forms.ComboBox()
        Me.fam2 = New System.Windows.Forms.ComboBox()
        Me.fam3 = New System.Windows.Forms.ComboBox()
        Me.fam4 = New System.Windows.Forms.ComboBox()
        Me.fam5 = New System.Windows.Forms.ComboBox()
        Me.fam6 = New System.Windows.Forms.ComboBox()
        Me.fam7 = New System.Windows.Forms.ComboBox()
        Me.fam8 = New System.Windows.Forms.ComboBox()
        Me.fam9 = New System.Windows.Forms.ComboBox()
        Me.fam10 = New System.Windows.Forms.ComboBox()
        Me.Kg = New System.Windows.Forms.RadioButton()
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
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.ltr = New System.Windows.Forms.RadioButton()
        Me.mostrar_carta = New System.Windows.Forms.CheckBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Unidades = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Precio = New System.Windows.Forms.TabControl()
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.LabelPag = New System.Windows.Forms.Label()
        Me.LabelFamilias = New System.Windows.Forms.Label()
        Me.LabelTags = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.LabelTags.AutoSize = True
        Me.LabelTags.Location = New System.Drawing.Point(10, 328)
        Me.LabelTags.Name = "LabelTags"
        Me.LabelTags.Text = "Numeros de TAG:"
        Me.Controls.Add(Me.LabelTags)
        Me.LabelFamilias.AutoSize = True
        Me.LabelFamilias.Location = New System.Drawing.Point(10, 169)
        Me.LabelFamilias.Name = "LabelFamilias"
        Me.LabelFamilias.Text = "Otras Familias"
        Me.Controls.Add(Me.LabelFamilias)
        Me.LabelPag.AutoSize = True
        Me.LabelPag.Location = New System.Drawing.Point(345, 143)
        Me.LabelPag.Name = "LabelPag"
        Me.LabelPag.Text = "Página"
        Me.Controls.Add(Me.LabelPag)
        Me.CheckBox1.Location = New System.Drawing.Point(600, 10)
        Me.CheckBox1.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "Activo"
        Me.CheckBox2.Location = New System.Drawing.Point(10, 300)
        Me.CheckBox2.Size = New System.Drawing.Size(600, 20)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Text = "Se Combina y estos son los precios de la combinacion + Precio de Ingrediente"
        Me.cod.Location = New System.Drawing.Point(150, 10)
        Me.cod.Size = New System.Drawing.Size(60, 20)
        Me.cod.Name = "cod"
        Me.ComboBox1.Location = New System.Drawing.Point(590, 114)
        Me.ComboBox1.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Items.AddRange(New Object() {"0", "4", "10", "21"})
        Me.ComboBox2.Location = New System.Drawing.Point(150, 272)
        Me.ComboBox2.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox3.Location = New System.Drawing.Point(166, 37)
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Visible = False
        Me.ComboBox4.Location = New System.Drawing.Point(322, 37)
        Me.ComboBox4.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Visible = False
        Me.ComboBox5.Location = New System.Drawing.Point(478, 37)
        Me.ComboBox5.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Visible = False
        Me.ComboBox6.Location = New System.Drawing.Point(10, 64)
        Me.ComboBox6.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Visible = False
        Me.ComboBox7.Location = New System.Drawing.Point(166, 64)
        Me.ComboBox7.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Visible = False
        Me.ComboBox8.Location = New System.Drawing.Point(322, 64)
        Me.ComboBox8.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Visible = False
        Me.ComboBox9.Location = New System.Drawing.Point(478, 64)
        Me.ComboBox9.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Visible = False
        Me.ComboBox10.Location = New System.Drawing.Point(10, 91)
        Me.ComboBox10.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Visible = False
        Me.ComboBox11.Location = New System.Drawing.Point(166, 91)
        Me.ComboBox11.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Visible = False
        Me.ComboBox13.Location = New System.Drawing.Point(322, 91)
        Me.ComboBox13.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Visible = False
        Me.ComboBox14.Location = New System.Drawing.Point(478, 91)
        Me.ComboBox14.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Visible = False
        Me.ComboBox15.Location = New System.Drawing.Point(10, 118)
        Me.ComboBox15.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Visible = False
        Me.ComboBox16.Location = New System.Drawing.Point(166, 118)
        Me.ComboBox16.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Visible = False
        Me.ComboBox17.Location = New System.Drawing.Point(322, 118)
        Me.ComboBox17.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Visible = False
        Me.ComboBox18.Location = New System.Drawing.Point(478, 118)
        Me.ComboBox18.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Visible = False
        Me.ComboBox19.Location = New System.Drawing.Point(10, 145)
        Me.ComboBox19.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Visible = False
        Me.ComboBox20.Location = New System.Drawing.Point(166, 145)
        Me.ComboBox20.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Visible = False
        Me.fam1.Location = New System.Drawing.Point(150, 140)
        Me.fam1.Size = New System.Drawing.Size(180, 21)
        Me.fam1.Name = "fam1"
        Me.fam2.Location = New System.Drawing.Point(150, 166)
        Me.fam2.Size = New System.Drawing.Size(180, 21)
        Me.fam2.Name = "fam2"
        Me.fam3.Location = New System.Drawing.Point(350, 166)
        Me.fam3.Size = New System.Drawing.Size(180, 21)
        Me.fam3.Name = "fam3"
        Me.fam4.Location = New System.Drawing.Point(550, 166)
        Me.fam4.Size = New System.Drawing.Size(180, 21)
        Me.fam4.Name = "fam4"
        Me.fam5.Location = New System.Drawing.Point(150, 192)
        Me.fam5.Size = New System.Drawing.Size(180, 21)
        Me.fam5.Name = "fam5"
        Me.fam6.Location = New System.Drawing.Point(350, 192)
        Me.fam6.Size = New System.Drawing.Size(180, 21)
        Me.fam6.Name = "fam6"
        Me.fam7.Location = New System.Drawing.Point(550, 192)
        Me.fam7.Size = New System.Drawing.Size(180, 21)
        Me.fam7.Name = "fam7"
        Me.fam8.Location = New System.Drawing.Point(150, 218)
        Me.fam8.Size = New System.Drawing.Size(180, 21)
        Me.fam8.Name = "fam8"
        Me.fam9.Location = New System.Drawing.Point(350, 218)
        Me.fam9.Size = New System.Drawing.Size(180, 21)
        Me.fam9.Name = "fam9"
        Me.fam10.Location = New System.Drawing.Point(550, 218)
        Me.fam10.Size = New System.Drawing.Size(180, 21)
        Me.fam10.Name = "fam10"
        Me.Kg.Location = New System.Drawing.Point(390, 88)
        Me.Kg.Size = New System.Drawing.Size(100, 20)
        Me.Kg.Name = "Kg"
        Me.Kg.Text = "Kilogramos"
        Me.Label2.Location = New System.Drawing.Point(10, 13)
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Codigo Interno"
        Me.Label3.Location = New System.Drawing.Point(322, 226)
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Visible = False
        Me.Label3.Text = "Referencia"
        Me.Label4.Location = New System.Drawing.Point(10, 39)
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Descripción"
        Me.Label5.Location = New System.Drawing.Point(10, 252)
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Visible = False
        Me.Label5.Text = "Ruta Imagen:"
        Me.Label6.Location = New System.Drawing.Point(10, 65)
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Fabricante"
        Me.Label7.Location = New System.Drawing.Point(10, 91)
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Medidas:"
        Me.Label8.Location = New System.Drawing.Point(478, 252)
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Visible = False
        Me.Label8.Text = "Tarifa"
        Me.Label9.Location = New System.Drawing.Point(10, 117)
        Me.Label9.Size = New System.Drawing.Size(150, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.AutoSize = True
        Me.Label9.Text = "Precio sin Impuestos"
        Me.Label10.Location = New System.Drawing.Point(250, 117)
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.AutoSize = True
        Me.Label10.Text = "Precio con Impuestos"
        Me.Label11.Location = New System.Drawing.Point(480, 117)
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.AutoSize = True
        Me.Label11.Text = "Tipo de Impuesto"
        Me.Label26.Location = New System.Drawing.Point(10, 250)
        Me.Label26.Size = New System.Drawing.Size(150, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.AutoSize = True
        Me.Label26.Text = "Descuento de stock del Ingrediente por venta:"
        Me.Label27.Location = New System.Drawing.Point(10, 275)
        Me.Label27.Size = New System.Drawing.Size(150, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.AutoSize = True
        Me.Label27.Text = "Ingrediente:"
        Me.Label29.Location = New System.Drawing.Point(345, 275)
        Me.Label29.Size = New System.Drawing.Size(150, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.AutoSize = True
        Me.Label29.Text = "Cant."
        Me.Label30.Location = New System.Drawing.Point(322, 304)
        Me.Label30.Size = New System.Drawing.Size(150, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Visible = False
        Me.Label30.Text = "Ingrediente"
        Me.Label31.Location = New System.Drawing.Point(10, 143)
        Me.Label31.Size = New System.Drawing.Size(150, 20)
        Me.Label31.Name = "Label31"
        Me.Label31.AutoSize = True
        Me.Label31.Text = "Familia"
        Me.Label32.Location = New System.Drawing.Point(455, 143)
        Me.Label32.Size = New System.Drawing.Size(150, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.AutoSize = True
        Me.Label32.Text = "Posición"
        Me.Label51.Location = New System.Drawing.Point(166, 330)
        Me.Label51.Size = New System.Drawing.Size(150, 20)
        Me.Label51.Name = "Label51"
        Me.Label51.Visible = False
        Me.Label51.Text = "Posición"
        Me.Label52.Location = New System.Drawing.Point(322, 330)
        Me.Label52.Size = New System.Drawing.Size(150, 20)
        Me.Label52.Name = "Label52"
        Me.Label52.Visible = False
        Me.Label52.Text = "Cant."
        Me.Label53.Location = New System.Drawing.Point(478, 330)
        Me.Label53.Size = New System.Drawing.Size(150, 20)
        Me.Label53.Name = "Label53"
        Me.Label53.Visible = False
        Me.Label53.Text = "Ingrediente"
        Me.Label71.Location = New System.Drawing.Point(370, 65)
        Me.Label71.Size = New System.Drawing.Size(150, 20)
        Me.Label71.Name = "Label71"
        Me.Label71.AutoSize = True
        Me.Label71.Text = "Codigo de Barras"
        Me.Label73.Location = New System.Drawing.Point(166, 356)
        Me.Label73.Size = New System.Drawing.Size(150, 20)
        Me.Label73.Name = "Label73"
        Me.Label73.Visible = False
        Me.Label73.Text = "Se sumará el Precio del Ingrediente"
        Me.Label74.Location = New System.Drawing.Point(322, 356)
        Me.Label74.Size = New System.Drawing.Size(150, 20)
        Me.Label74.Name = "Label74"
        Me.Label74.Visible = False
        Me.Label74.Text = "Descripcion en Carta Virtual"
        Me.Label75.Location = New System.Drawing.Point(478, 356)
        Me.Label75.Size = New System.Drawing.Size(150, 20)
        Me.Label75.Name = "Label75"
        Me.Label75.Visible = False
        Me.Label75.Text = "Ruta Imagen:"
        Me.Label76.Location = New System.Drawing.Point(10, 382)
        Me.Label76.Size = New System.Drawing.Size(150, 20)
        Me.Label76.Name = "Label76"
        Me.Label76.Visible = False
        Me.Label76.Text = "Max. 800 Caracteres"
        Me.Label77.Location = New System.Drawing.Point(460, 275)
        Me.Label77.Size = New System.Drawing.Size(150, 20)
        Me.Label77.Name = "Label77"
        Me.Label77.AutoSize = True
        Me.Label77.Text = "No Usar, Automatizado: Se Creara Automaticamente."
        Me.ltr.Location = New System.Drawing.Point(310, 88)
        Me.ltr.Size = New System.Drawing.Size(80, 20)
        Me.ltr.Name = "ltr"
        Me.ltr.Text = "Litros"
        Me.mostrar_carta.Location = New System.Drawing.Point(478, 382)
        Me.mostrar_carta.Size = New System.Drawing.Size(150, 20)
        Me.mostrar_carta.Name = "mostrar_carta"
        Me.mostrar_carta.Visible = False
        Me.mostrar_carta.Text = "Mostrar en Carta Virtual"
        Me.RadioButton3.Location = New System.Drawing.Point(10, 408)
        Me.RadioButton3.Size = New System.Drawing.Size(150, 20)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Visible = False
        Me.RadioButton3.Text = "RadioButton3"
        Me.Unidades.Location = New System.Drawing.Point(220, 88)
        Me.Unidades.Size = New System.Drawing.Size(90, 20)
        Me.Unidades.Name = "Unidades"
        Me.Unidades.Text = "Unidades"
        Me.Button1.Location = New System.Drawing.Point(322, 408)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Visible = False
        Me.Button1.Text = "Seleccionar Imagen"
        Me.Button2.Location = New System.Drawing.Point(10, 506)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Guardar"
        Me.Button3.Location = New System.Drawing.Point(10, 440)
        Me.Button3.Size = New System.Drawing.Size(150, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Visible = False
        Me.Button3.Text = "Crear Nuevo Ingrediente"
        Me.Button4.Location = New System.Drawing.Point(630, 506)
        Me.Button4.Size = New System.Drawing.Size(150, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Cerrar"
        Me.Button5.Location = New System.Drawing.Point(322, 440)
        Me.Button5.Size = New System.Drawing.Size(150, 26)
        Me.Button5.Name = "Button5"
        Me.Button5.Visible = False
        Me.Button5.Text = "Demo Posición"
        Me.Button6.Location = New System.Drawing.Point(478, 440)
        Me.Button6.Size = New System.Drawing.Size(150, 26)
        Me.Button6.Name = "Button6"
        Me.Button6.Visible = False
        Me.Button6.Text = "Seleccionar"
        Me.Button7.Location = New System.Drawing.Point(10, 472)
        Me.Button7.Size = New System.Drawing.Size(150, 26)
        Me.Button7.Name = "Button7"
        Me.Button7.Visible = False
        Me.Button7.Text = "Seleccionar"
        Me.Button8.Location = New System.Drawing.Point(166, 472)
        Me.Button8.Size = New System.Drawing.Size(150, 26)
        Me.Button8.Name = "Button8"
        Me.Button8.Visible = False
        Me.Button8.Text = "Seleccionar"
        Me.Button9.Location = New System.Drawing.Point(322, 472)
        Me.Button9.Size = New System.Drawing.Size(150, 26)
        Me.Button9.Name = "Button9"
        Me.Button9.Visible = False
        Me.Button9.Text = "Seleccionar"
        Me.Button10.Location = New System.Drawing.Point(478, 472)
        Me.Button10.Size = New System.Drawing.Size(150, 26)
        Me.Button10.Name = "Button10"
        Me.Button10.Visible = False
        Me.Button10.Text = "Seleccionar"
        Me.Button11.Location = New System.Drawing.Point(10, 504)
        Me.Button11.Size = New System.Drawing.Size(150, 26)
        Me.Button11.Name = "Button11"
        Me.Button11.Visible = False
        Me.Button11.Text = "Seleccionar"
        Me.Button12.Location = New System.Drawing.Point(166, 504)
        Me.Button12.Size = New System.Drawing.Size(150, 26)
        Me.Button12.Name = "Button12"
        Me.Button12.Visible = False
        Me.Button12.Text = "Seleccionar"
        Me.Button13.Location = New System.Drawing.Point(322, 504)
        Me.Button13.Size = New System.Drawing.Size(150, 26)
        Me.Button13.Name = "Button13"
        Me.Button13.Visible = False
        Me.Button13.Text = "Seleccionar"
        Me.Button14.Location = New System.Drawing.Point(478, 504)
        Me.Button14.Size = New System.Drawing.Size(150, 26)
        Me.Button14.Name = "Button14"
        Me.Button14.Visible = False
        Me.Button14.Text = "Seleccionar"
        Me.Button15.Location = New System.Drawing.Point(10, 536)
        Me.Button15.Size = New System.Drawing.Size(150, 26)
        Me.Button15.Name = "Button15"
        Me.Button15.Visible = False
        Me.Button15.Text = "Seleccionar"
        Me.Button16.Location = New System.Drawing.Point(166, 536)
        Me.Button16.Size = New System.Drawing.Size(150, 26)
        Me.Button16.Name = "Button16"
        Me.Button16.Visible = False
        Me.Button16.Text = "Seleccionar Imagen"
        Me.Precio.Location = New System.Drawing.Point(10, 568)
        Me.Precio.Size = New System.Drawing.Size(740, 60)
        Me.Precio.Name = "Precio"
        Me.Precio.Visible = False
        Me.Precio.TabPages.AddRange(New System.Windows.Forms.TabPage() {New System.Windows.Forms.TabPage("Precio"), New System.Windows.Forms.TabPage("Combina con ..."), New System.Windows.Forms.TabPage("Chupito"), New System.Windows.Forms.TabPage("Copa"), New System.Windows.Forms.TabPage("Ingrediente / Medidas"), New System.Windows.Forms.TabPage("Datos Carta Virtual")})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBox1, Me.CheckBox2, Me.cod, Me.ComboBox1, Me.ComboBox2, Me.ComboBox3})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox4, Me.ComboBox5, Me.ComboBox6, Me.ComboBox7, Me.ComboBox8, Me.ComboBox9})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox10, Me.ComboBox11, Me.ComboBox13, Me.ComboBox14, Me.ComboBox15, Me.ComboBox16})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox17, Me.ComboBox18, Me.ComboBox19, Me.ComboBox20, Me.fam1, Me.fam2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.fam3, Me.fam4, Me.fam5, Me.fam6, Me.fam7, Me.fam8})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.fam9, Me.fam10, Me.Kg, Me.Label2, Me.Label3, Me.Label4})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label11, Me.Label26, Me.Label27, Me.Label29, Me.Label30, Me.Label31})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label32, Me.Label51, Me.Label52, Me.Label53, Me.Label71, Me.Label73})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label74, Me.Label75, Me.Label76, Me.Label77, Me.ltr, Me.mostrar_carta})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadioButton3, Me.Unidades, Me.Button1, Me.Button2, Me.Button3, Me.Button4})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button11, Me.Button12, Me.Button13, Me.Button14, Me.Button15, Me.Button16})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Precio})
        Me.DataGrid4.Location = New System.Drawing.Point(10, 346)
        Me.DataGrid4.Size = New System.Drawing.Size(770, 150)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.AllowUserToAddRows = False
        Me.Controls.Add(Me.DataGrid4)
        Me.desc.Location = New System.Drawing.Point(150, 36)
        Me.desc.Size = New System.Drawing.Size(350, 20)
        Me.desc.Name = "desc"
        Me.Fabricante.Location = New System.Drawing.Point(150, 62)
        Me.Fabricante.Size = New System.Drawing.Size(200, 20)
        Me.Fabricante.Name = "Fabricante"
        Me.codigo_de_barras.Location = New System.Drawing.Point(480, 62)
        Me.codigo_de_barras.Size = New System.Drawing.Size(150, 20)
        Me.codigo_de_barras.Name = "codigo_de_barras"
        Me.medida.Location = New System.Drawing.Point(150, 88)
        Me.medida.Size = New System.Drawing.Size(60, 20)
        Me.medida.Name = "medida"
        Me.ps1.Location = New System.Drawing.Point(150, 114)
        Me.ps1.Size = New System.Drawing.Size(80, 20)
        Me.ps1.Name = "ps1"
        Me.pc1.Location = New System.Drawing.Point(380, 114)
        Me.pc1.Size = New System.Drawing.Size(80, 20)
        Me.pc1.Name = "pc1"
        Me.PAG.Location = New System.Drawing.Point(395, 140)
        Me.PAG.Size = New System.Drawing.Size(45, 20)
        Me.PAG.Name = "PAG"
        Me.POS.Location = New System.Drawing.Point(510, 140)
        Me.POS.Size = New System.Drawing.Size(45, 20)
        Me.POS.Name = "POS"
        Me.cant_ingre.Location = New System.Drawing.Point(385, 272)
        Me.cant_ingre.Size = New System.Drawing.Size(60, 20)
        Me.cant_ingre.Name = "cant_ingre"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.desc, Me.Fabricante, Me.codigo_de_barras, Me.medida, Me.ps1, Me.pc1, Me.PAG, Me.POS, Me.cant_ingre})
        Me.ClientSize = New System.Drawing.Size(790, 542)
        Me.Name = "altaarticulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Nuevo Articulo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents fam1 As System.Windows.Forms.ComboBox
    Friend WithEvents fam2 As System.Windows.Forms.ComboBox
    Friend WithEvents fam3 As System.Windows.Forms.ComboBox
    Friend WithEvents fam4 As System.Windows.Forms.ComboBox
    Friend WithEvents fam5 As System.Windows.Forms.ComboBox
    Friend WithEvents fam6 As System.Windows.Forms.ComboBox
    Friend WithEvents fam7 As System.Windows.Forms.ComboBox
    Friend WithEvents fam8 As System.Windows.Forms.ComboBox
    Friend WithEvents fam9 As System.Windows.Forms.ComboBox
    Friend WithEvents fam10 As System.Windows.Forms.ComboBox
    Friend WithEvents Kg As System.Windows.Forms.RadioButton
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
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents ltr As System.Windows.Forms.RadioButton
    Friend WithEvents mostrar_carta As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Unidades As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Precio As System.Windows.Forms.TabControl
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents desc As System.Windows.Forms.TextBox
    Friend WithEvents Fabricante As System.Windows.Forms.TextBox
    Friend WithEvents codigo_de_barras As System.Windows.Forms.TextBox
    Friend WithEvents medida As System.Windows.Forms.TextBox
    Friend WithEvents ps1 As System.Windows.Forms.TextBox
    Friend WithEvents pc1 As System.Windows.Forms.TextBox
    Friend WithEvents PAG As System.Windows.Forms.TextBox
    Friend WithEvents POS As System.Windows.Forms.TextBox
    Friend WithEvents cant_ingre As System.Windows.Forms.TextBox
    Friend WithEvents LabelPag As System.Windows.Forms.Label
    Friend WithEvents LabelFamilias As System.Windows.Forms.Label
    Friend WithEvents LabelTags As System.Windows.Forms.Label
End Class
