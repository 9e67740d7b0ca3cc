<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mod_Art_cod_bar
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.c1 = New System.Windows.Forms.TextBox()
        Me.c2 = New System.Windows.Forms.TextBox()
        Me.c3 = New System.Windows.Forms.TextBox()
        Me.c4 = New System.Windows.Forms.TextBox()
        Me.c5 = New System.Windows.Forms.TextBox()
        Me.c6 = New System.Windows.Forms.TextBox()
        Me.c7 = New System.Windows.Forms.TextBox()
        Me.c8 = New System.Windows.Forms.TextBox()
        Me.c9 = New System.Windows.Forms.TextBox()
        Me.c10 = New System.Windows.Forms.TextBox()
        Me.c11 = New System.Windows.Forms.TextBox()
        Me.c12 = New System.Windows.Forms.TextBox()
        Me.c13 = New System.Windows.Forms.TextBox()
        Me.c15 = New System.Windows.Forms.TextBox()
        Me.c16 = New System.Windows.Forms.TextBox()
        Me.c17 = New System.Windows.Forms.TextBox()
        Me.cant_ingre = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.codigo_de_barras = New System.Windows.Forms.TextBox()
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
        Me.cpc1 = New System.Windows.Forms.TextBox()
        Me.cpc2 = New System.Windows.Forms.TextBox()
        Me.cpc3 = New System.Windows.Forms.TextBox()
        Me.cpc4 = New System.Windows.Forms.TextBox()
        Me.cpc5 = New System.Windows.Forms.TextBox()
        Me.cpc6 = New System.Windows.Forms.TextBox()
        Me.cpc7 = New System.Windows.Forms.TextBox()
        Me.cpc8 = New System.Windows.Forms.TextBox()
        Me.cpc9 = New System.Windows.Forms.TextBox()
        Me.cps1 = New System.Windows.Forms.TextBox()
        Me.cps2 = New System.Windows.Forms.TextBox()
        Me.cps3 = New System.Windows.Forms.TextBox()
        Me.cps4 = New System.Windows.Forms.TextBox()
        Me.cps5 = New System.Windows.Forms.TextBox()
        Me.cps6 = New System.Windows.Forms.TextBox()
        Me.cps7 = New System.Windows.Forms.TextBox()
        Me.cps8 = New System.Windows.Forms.TextBox()
        Me.cps9 = New System.Windows.Forms.TextBox()
        Me.desc = New System.Windows.Forms.TextBox()
        Me.Fabricante = New System.Windows.Forms.TextBox()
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
        Me.imagenred = New System.Windows.Forms.PictureBox()
        Me.Kg = New System.Windows.Forms.RadioButton()
        Me.ltr = New System.Windows.Forms.RadioButton()
        Me.medida = New System.Windows.Forms.TextBox()
        Me.Ncod = New System.Windows.Forms.TextBox()
        Me.nom2 = New System.Windows.Forms.TextBox()
        Me.PAG = New System.Windows.Forms.TextBox()
        Me.pag2 = New System.Windows.Forms.TextBox()
        Me.pag3 = New System.Windows.Forms.TextBox()
        Me.pag4 = New System.Windows.Forms.TextBox()
        Me.pag5 = New System.Windows.Forms.TextBox()
        Me.pag6 = New System.Windows.Forms.TextBox()
        Me.pag7 = New System.Windows.Forms.TextBox()
        Me.pag8 = New System.Windows.Forms.TextBox()
        Me.pag9 = New System.Windows.Forms.TextBox()
        Me.pag10 = New System.Windows.Forms.TextBox()
        Me.pc1 = New System.Windows.Forms.TextBox()
        Me.pc2 = New System.Windows.Forms.TextBox()
        Me.pc3 = New System.Windows.Forms.TextBox()
        Me.pc4 = New System.Windows.Forms.TextBox()
        Me.pc5 = New System.Windows.Forms.TextBox()
        Me.pc6 = New System.Windows.Forms.TextBox()
        Me.pc7 = New System.Windows.Forms.TextBox()
        Me.pc8 = New System.Windows.Forms.TextBox()
        Me.pc9 = New System.Windows.Forms.TextBox()
        Me.POS = New System.Windows.Forms.TextBox()
        Me.pos2 = New System.Windows.Forms.TextBox()
        Me.pos3 = New System.Windows.Forms.TextBox()
        Me.pos4 = New System.Windows.Forms.TextBox()
        Me.pos5 = New System.Windows.Forms.TextBox()
        Me.pos6 = New System.Windows.Forms.TextBox()
        Me.pos7 = New System.Windows.Forms.TextBox()
        Me.pos8 = New System.Windows.Forms.TextBox()
        Me.pos9 = New System.Windows.Forms.TextBox()
        Me.pos10 = New System.Windows.Forms.TextBox()
        Me.ps1 = New System.Windows.Forms.TextBox()
        Me.ps2 = New System.Windows.Forms.TextBox()
        Me.ps3 = New System.Windows.Forms.TextBox()
        Me.ps4 = New System.Windows.Forms.TextBox()
        Me.ps5 = New System.Windows.Forms.TextBox()
        Me.ps6 = New System.Windows.Forms.TextBox()
        Me.ps7 = New System.Windows.Forms.TextBox()
        Me.ps8 = New System.Windows.Forms.TextBox()
        Me.ps9 = New System.Windows.Forms.TextBox()
        Me.rf1 = New System.Windows.Forms.TextBox()
        Me.tpc1 = New System.Windows.Forms.TextBox()
        Me.tpc2 = New System.Windows.Forms.TextBox()
        Me.tpc3 = New System.Windows.Forms.TextBox()
        Me.tpc4 = New System.Windows.Forms.TextBox()
        Me.tpc5 = New System.Windows.Forms.TextBox()
        Me.tpc6 = New System.Windows.Forms.TextBox()
        Me.tpc7 = New System.Windows.Forms.TextBox()
        Me.tpc8 = New System.Windows.Forms.TextBox()
        Me.tpc9 = New System.Windows.Forms.TextBox()
        Me.tps1 = New System.Windows.Forms.TextBox()
        Me.tps2 = New System.Windows.Forms.TextBox()
        Me.tps3 = New System.Windows.Forms.TextBox()
        Me.tps4 = New System.Windows.Forms.TextBox()
        Me.tps5 = New System.Windows.Forms.TextBox()
        Me.tps6 = New System.Windows.Forms.TextBox()
        Me.tps7 = New System.Windows.Forms.TextBox()
        Me.tps8 = New System.Windows.Forms.TextBox()
        Me.tps9 = New System.Windows.Forms.TextBox()
        Me.Unidades = New System.Windows.Forms.RadioButton()
        Me.LabelCodigo = New System.Windows.Forms.Label()
        Me.LabelDesc = New System.Windows.Forms.Label()
        Me.LabelCB = New System.Windows.Forms.Label()
        Me.LabelFab = New System.Windows.Forms.Label()
        Me.LabelMed = New System.Windows.Forms.Label()
        Me.LabelIva = New System.Windows.Forms.Label()
        Me.LabelIng = New System.Windows.Forms.Label()
        Me.LabelCantIng = New System.Windows.Forms.Label()
        Me.LabelImagen = New System.Windows.Forms.Label()
        Me.LabelFam = New System.Windows.Forms.Label()
        Me.LabelPag = New System.Windows.Forms.Label()
        Me.LabelPos = New System.Windows.Forms.Label()
        Me.LabelPrecio1 = New System.Windows.Forms.Label()
        Me.LabelImp1 = New System.Windows.Forms.Label()
        Me.LabelPrecio2 = New System.Windows.Forms.Label()
        Me.LabelImp2 = New System.Windows.Forms.Label()
        Me.LabelPrecio3 = New System.Windows.Forms.Label()
        Me.LabelImp3 = New System.Windows.Forms.Label()
        Me.LabelPrecio4 = New System.Windows.Forms.Label()
        Me.LabelImp4 = New System.Windows.Forms.Label()
        Me.LabelPrecio5 = New System.Windows.Forms.Label()
        Me.LabelImp5 = New System.Windows.Forms.Label()
        Me.LabelPrecio6 = New System.Windows.Forms.Label()
        Me.LabelImp6 = New System.Windows.Forms.Label()
        Me.LabelTarifa1 = New System.Windows.Forms.Label()
        Me.LabelTarifa2 = New System.Windows.Forms.Label()
        Me.LabelTarifa3 = New System.Windows.Forms.Label()
        Me.LabelTarifa4 = New System.Windows.Forms.Label()
        Me.LabelTarifa5 = New System.Windows.Forms.Label()
        Me.LabelTarifa6 = New System.Windows.Forms.Label()
        Me.LabelTarifa7 = New System.Windows.Forms.Label()
        Me.LabelTarifa8 = New System.Windows.Forms.Label()
        Me.LabelTarifa9 = New System.Windows.Forms.Label()
        Me.LabelComb = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.LabelComb.AutoSize = True
        Me.LabelComb.Location = New System.Drawing.Point(10, 398)
        Me.LabelComb.Name = "LabelComb"
        Me.LabelComb.Text = "Combina con (Ingrediente / Cant.):"
        Me.Controls.Add(Me.LabelComb)
        Me.LabelTarifa9.AutoSize = True
        Me.LabelTarifa9.Location = New System.Drawing.Point(320, 341)
        Me.LabelTarifa9.Name = "LabelTarifa9"
        Me.LabelTarifa9.Text = "Tarifa 9"
        Me.Controls.Add(Me.LabelTarifa9)
        Me.LabelTarifa8.AutoSize = True
        Me.LabelTarifa8.Location = New System.Drawing.Point(320, 316)
        Me.LabelTarifa8.Name = "LabelTarifa8"
        Me.LabelTarifa8.Text = "Tarifa 8"
        Me.Controls.Add(Me.LabelTarifa8)
        Me.LabelTarifa7.AutoSize = True
        Me.LabelTarifa7.Location = New System.Drawing.Point(320, 291)
        Me.LabelTarifa7.Name = "LabelTarifa7"
        Me.LabelTarifa7.Text = "Tarifa 7"
        Me.Controls.Add(Me.LabelTarifa7)
        Me.LabelTarifa6.AutoSize = True
        Me.LabelTarifa6.Location = New System.Drawing.Point(320, 266)
        Me.LabelTarifa6.Name = "LabelTarifa6"
        Me.LabelTarifa6.Text = "Tarifa 6"
        Me.Controls.Add(Me.LabelTarifa6)
        Me.LabelTarifa5.AutoSize = True
        Me.LabelTarifa5.Location = New System.Drawing.Point(320, 241)
        Me.LabelTarifa5.Name = "LabelTarifa5"
        Me.LabelTarifa5.Text = "Tarifa 5"
        Me.Controls.Add(Me.LabelTarifa5)
        Me.LabelTarifa4.AutoSize = True
        Me.LabelTarifa4.Location = New System.Drawing.Point(320, 216)
        Me.LabelTarifa4.Name = "LabelTarifa4"
        Me.LabelTarifa4.Text = "Tarifa 4"
        Me.Controls.Add(Me.LabelTarifa4)
        Me.LabelTarifa3.AutoSize = True
        Me.LabelTarifa3.Location = New System.Drawing.Point(320, 191)
        Me.LabelTarifa3.Name = "LabelTarifa3"
        Me.LabelTarifa3.Text = "Tarifa 3"
        Me.Controls.Add(Me.LabelTarifa3)
        Me.LabelTarifa2.AutoSize = True
        Me.LabelTarifa2.Location = New System.Drawing.Point(320, 166)
        Me.LabelTarifa2.Name = "LabelTarifa2"
        Me.LabelTarifa2.Text = "Tarifa 2"
        Me.Controls.Add(Me.LabelTarifa2)
        Me.LabelTarifa1.AutoSize = True
        Me.LabelTarifa1.Location = New System.Drawing.Point(320, 141)
        Me.LabelTarifa1.Name = "LabelTarifa1"
        Me.LabelTarifa1.Text = "Tarifa 1"
        Me.Controls.Add(Me.LabelTarifa1)
        Me.LabelImp6.AutoSize = True
        Me.LabelImp6.Location = New System.Drawing.Point(720, 120)
        Me.LabelImp6.Name = "LabelImp6"
        Me.LabelImp6.Text = "con Imp."
        Me.Controls.Add(Me.LabelImp6)
        Me.LabelPrecio6.AutoSize = True
        Me.LabelPrecio6.Location = New System.Drawing.Point(720, 106)
        Me.LabelPrecio6.Name = "LabelPrecio6"
        Me.LabelPrecio6.Text = "Copa"
        Me.Controls.Add(Me.LabelPrecio6)
        Me.LabelImp5.AutoSize = True
        Me.LabelImp5.Location = New System.Drawing.Point(652, 120)
        Me.LabelImp5.Name = "LabelImp5"
        Me.LabelImp5.Text = "sin Imp."
        Me.Controls.Add(Me.LabelImp5)
        Me.LabelPrecio5.AutoSize = True
        Me.LabelPrecio5.Location = New System.Drawing.Point(652, 106)
        Me.LabelPrecio5.Name = "LabelPrecio5"
        Me.LabelPrecio5.Text = "Copa"
        Me.Controls.Add(Me.LabelPrecio5)
        Me.LabelImp4.AutoSize = True
        Me.LabelImp4.Location = New System.Drawing.Point(584, 120)
        Me.LabelImp4.Name = "LabelImp4"
        Me.LabelImp4.Text = "con Imp."
        Me.Controls.Add(Me.LabelImp4)
        Me.LabelPrecio4.AutoSize = True
        Me.LabelPrecio4.Location = New System.Drawing.Point(584, 106)
        Me.LabelPrecio4.Name = "LabelPrecio4"
        Me.LabelPrecio4.Text = "Chupito"
        Me.Controls.Add(Me.LabelPrecio4)
        Me.LabelImp3.AutoSize = True
        Me.LabelImp3.Location = New System.Drawing.Point(516, 120)
        Me.LabelImp3.Name = "LabelImp3"
        Me.LabelImp3.Text = "sin Imp."
        Me.Controls.Add(Me.LabelImp3)
        Me.LabelPrecio3.AutoSize = True
        Me.LabelPrecio3.Location = New System.Drawing.Point(516, 106)
        Me.LabelPrecio3.Name = "LabelPrecio3"
        Me.LabelPrecio3.Text = "Chupito"
        Me.Controls.Add(Me.LabelPrecio3)
        Me.LabelImp2.AutoSize = True
        Me.LabelImp2.Location = New System.Drawing.Point(448, 120)
        Me.LabelImp2.Name = "LabelImp2"
        Me.LabelImp2.Text = "con Imp."
        Me.Controls.Add(Me.LabelImp2)
        Me.LabelPrecio2.AutoSize = True
        Me.LabelPrecio2.Location = New System.Drawing.Point(448, 106)
        Me.LabelPrecio2.Name = "LabelPrecio2"
        Me.LabelPrecio2.Text = "Precio"
        Me.Controls.Add(Me.LabelPrecio2)
        Me.LabelImp1.AutoSize = True
        Me.LabelImp1.Location = New System.Drawing.Point(380, 120)
        Me.LabelImp1.Name = "LabelImp1"
        Me.LabelImp1.Text = "sin Imp."
        Me.Controls.Add(Me.LabelImp1)
        Me.LabelPrecio1.AutoSize = True
        Me.LabelPrecio1.Location = New System.Drawing.Point(380, 106)
        Me.LabelPrecio1.Name = "LabelPrecio1"
        Me.LabelPrecio1.Text = "Precio"
        Me.Controls.Add(Me.LabelPrecio1)
        Me.LabelPos.AutoSize = True
        Me.LabelPos.Location = New System.Drawing.Point(255, 120)
        Me.LabelPos.Name = "LabelPos"
        Me.LabelPos.Text = "Posición"
        Me.Controls.Add(Me.LabelPos)
        Me.LabelPag.AutoSize = True
        Me.LabelPag.Location = New System.Drawing.Point(200, 120)
        Me.LabelPag.Name = "LabelPag"
        Me.LabelPag.Text = "Página"
        Me.Controls.Add(Me.LabelPag)
        Me.LabelFam.AutoSize = True
        Me.LabelFam.Location = New System.Drawing.Point(10, 120)
        Me.LabelFam.Name = "LabelFam"
        Me.LabelFam.Text = "Familia"
        Me.Controls.Add(Me.LabelFam)
        Me.LabelImagen.AutoSize = True
        Me.LabelImagen.Location = New System.Drawing.Point(390, 91)
        Me.LabelImagen.Name = "LabelImagen"
        Me.LabelImagen.Text = "Imagen:"
        Me.Controls.Add(Me.LabelImagen)
        Me.LabelCantIng.AutoSize = True
        Me.LabelCantIng.Location = New System.Drawing.Point(280, 91)
        Me.LabelCantIng.Name = "LabelCantIng"
        Me.LabelCantIng.Text = "Cant.:"
        Me.Controls.Add(Me.LabelCantIng)
        Me.LabelIng.AutoSize = True
        Me.LabelIng.Location = New System.Drawing.Point(10, 91)
        Me.LabelIng.Name = "LabelIng"
        Me.LabelIng.Text = "Ingrediente:"
        Me.Controls.Add(Me.LabelIng)
        Me.LabelIva.AutoSize = True
        Me.LabelIva.Location = New System.Drawing.Point(10, 65)
        Me.LabelIva.Name = "LabelIva"
        Me.LabelIva.Text = "Tipo de Impuesto:"
        Me.Controls.Add(Me.LabelIva)
        Me.LabelMed.AutoSize = True
        Me.LabelMed.Location = New System.Drawing.Point(250, 39)
        Me.LabelMed.Name = "LabelMed"
        Me.LabelMed.Text = "Medidas:"
        Me.Controls.Add(Me.LabelMed)
        Me.LabelFab.AutoSize = True
        Me.LabelFab.Location = New System.Drawing.Point(10, 39)
        Me.LabelFab.Name = "LabelFab"
        Me.LabelFab.Text = "Fabricante:"
        Me.Controls.Add(Me.LabelFab)
        Me.LabelCB.AutoSize = True
        Me.LabelCB.Location = New System.Drawing.Point(505, 13)
        Me.LabelCB.Name = "LabelCB"
        Me.LabelCB.Text = "Codigo de Barras:"
        Me.Controls.Add(Me.LabelCB)
        Me.LabelDesc.AutoSize = True
        Me.LabelDesc.Location = New System.Drawing.Point(160, 13)
        Me.LabelDesc.Name = "LabelDesc"
        Me.LabelDesc.Text = "Descripcion:"
        Me.Controls.Add(Me.LabelDesc)
        Me.LabelCodigo.AutoSize = True
        Me.LabelCodigo.Location = New System.Drawing.Point(10, 13)
        Me.LabelCodigo.Name = "LabelCodigo"
        Me.LabelCodigo.Text = "Codigo:"
        Me.Controls.Add(Me.LabelCodigo)
        Me.c1.Location = New System.Drawing.Point(200, 416)
        Me.c1.Size = New System.Drawing.Size(50, 20)
        Me.c1.Name = "c1"
        Me.c2.Location = New System.Drawing.Point(200, 441)
        Me.c2.Size = New System.Drawing.Size(50, 20)
        Me.c2.Name = "c2"
        Me.c3.Location = New System.Drawing.Point(200, 466)
        Me.c3.Size = New System.Drawing.Size(50, 20)
        Me.c3.Name = "c3"
        Me.c4.Location = New System.Drawing.Point(200, 491)
        Me.c4.Size = New System.Drawing.Size(50, 20)
        Me.c4.Name = "c4"
        Me.c5.Location = New System.Drawing.Point(200, 516)
        Me.c5.Size = New System.Drawing.Size(50, 20)
        Me.c5.Name = "c5"
        Me.c6.Location = New System.Drawing.Point(200, 541)
        Me.c6.Size = New System.Drawing.Size(50, 20)
        Me.c6.Name = "c6"
        Me.c7.Location = New System.Drawing.Point(200, 566)
        Me.c7.Size = New System.Drawing.Size(50, 20)
        Me.c7.Name = "c7"
        Me.c8.Location = New System.Drawing.Point(200, 591)
        Me.c8.Size = New System.Drawing.Size(50, 20)
        Me.c8.Name = "c8"
        Me.c9.Location = New System.Drawing.Point(200, 616)
        Me.c9.Size = New System.Drawing.Size(50, 20)
        Me.c9.Name = "c9"
        Me.c10.Location = New System.Drawing.Point(460, 416)
        Me.c10.Size = New System.Drawing.Size(50, 20)
        Me.c10.Name = "c10"
        Me.c11.Location = New System.Drawing.Point(460, 441)
        Me.c11.Size = New System.Drawing.Size(50, 20)
        Me.c11.Name = "c11"
        Me.c12.Location = New System.Drawing.Point(460, 466)
        Me.c12.Size = New System.Drawing.Size(50, 20)
        Me.c12.Name = "c12"
        Me.c13.Location = New System.Drawing.Point(460, 491)
        Me.c13.Size = New System.Drawing.Size(50, 20)
        Me.c13.Name = "c13"
        Me.c15.Location = New System.Drawing.Point(460, 541)
        Me.c15.Size = New System.Drawing.Size(50, 20)
        Me.c15.Name = "c15"
        Me.c16.Location = New System.Drawing.Point(460, 566)
        Me.c16.Size = New System.Drawing.Size(50, 20)
        Me.c16.Name = "c16"
        Me.c17.Location = New System.Drawing.Point(460, 591)
        Me.c17.Size = New System.Drawing.Size(50, 20)
        Me.c17.Name = "c17"
        Me.cant_ingre.Location = New System.Drawing.Point(320, 88)
        Me.cant_ingre.Size = New System.Drawing.Size(50, 20)
        Me.cant_ingre.Name = "cant_ingre"
        Me.CheckBox1.Location = New System.Drawing.Point(200, 62)
        Me.CheckBox1.Size = New System.Drawing.Size(70, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "Activo"
        Me.CheckBox2.Location = New System.Drawing.Point(275, 62)
        Me.CheckBox2.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Text = "Se Combina"
        Me.CheckBox3.Location = New System.Drawing.Point(380, 62)
        Me.CheckBox3.Size = New System.Drawing.Size(80, 20)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Text = "Chupito"
        Me.CheckBox4.Location = New System.Drawing.Point(465, 62)
        Me.CheckBox4.Size = New System.Drawing.Size(70, 20)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Text = "Copa"
        Me.codigo_de_barras.Location = New System.Drawing.Point(610, 10)
        Me.codigo_de_barras.Size = New System.Drawing.Size(160, 20)
        Me.codigo_de_barras.Name = "codigo_de_barras"
        Me.ComboBox1.Location = New System.Drawing.Point(115, 62)
        Me.ComboBox1.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Items.AddRange(New Object() {"0", "4", "10", "21"})
        Me.ComboBox2.Location = New System.Drawing.Point(115, 88)
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox3.Location = New System.Drawing.Point(10, 416)
        Me.ComboBox3.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox4.Location = New System.Drawing.Point(10, 441)
        Me.ComboBox4.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox5.Location = New System.Drawing.Point(10, 466)
        Me.ComboBox5.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox6.Location = New System.Drawing.Point(10, 491)
        Me.ComboBox6.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox7.Location = New System.Drawing.Point(10, 516)
        Me.ComboBox7.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox8.Location = New System.Drawing.Point(10, 541)
        Me.ComboBox8.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox9.Location = New System.Drawing.Point(10, 566)
        Me.ComboBox9.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox10.Location = New System.Drawing.Point(10, 591)
        Me.ComboBox10.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox11.Location = New System.Drawing.Point(10, 616)
        Me.ComboBox11.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox13.Location = New System.Drawing.Point(270, 591)
        Me.ComboBox13.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox14.Location = New System.Drawing.Point(270, 566)
        Me.ComboBox14.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox15.Location = New System.Drawing.Point(270, 541)
        Me.ComboBox15.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox16.Location = New System.Drawing.Point(270, 516)
        Me.ComboBox16.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox17.Location = New System.Drawing.Point(270, 491)
        Me.ComboBox17.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox18.Location = New System.Drawing.Point(270, 466)
        Me.ComboBox18.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox19.Location = New System.Drawing.Point(270, 441)
        Me.ComboBox19.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox20.Location = New System.Drawing.Point(270, 416)
        Me.ComboBox20.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox20.Name = "ComboBox20"
        Me.cpc1.Location = New System.Drawing.Point(720, 138)
        Me.cpc1.Size = New System.Drawing.Size(62, 20)
        Me.cpc1.Name = "cpc1"
        Me.cpc2.Location = New System.Drawing.Point(720, 163)
        Me.cpc2.Size = New System.Drawing.Size(62, 20)
        Me.cpc2.Name = "cpc2"
        Me.cpc3.Location = New System.Drawing.Point(720, 188)
        Me.cpc3.Size = New System.Drawing.Size(62, 20)
        Me.cpc3.Name = "cpc3"
        Me.cpc4.Location = New System.Drawing.Point(720, 213)
        Me.cpc4.Size = New System.Drawing.Size(62, 20)
        Me.cpc4.Name = "cpc4"
        Me.cpc5.Location = New System.Drawing.Point(720, 238)
        Me.cpc5.Size = New System.Drawing.Size(62, 20)
        Me.cpc5.Name = "cpc5"
        Me.cpc6.Location = New System.Drawing.Point(720, 263)
        Me.cpc6.Size = New System.Drawing.Size(62, 20)
        Me.cpc6.Name = "cpc6"
        Me.cpc7.Location = New System.Drawing.Point(720, 288)
        Me.cpc7.Size = New System.Drawing.Size(62, 20)
        Me.cpc7.Name = "cpc7"
        Me.cpc8.Location = New System.Drawing.Point(720, 313)
        Me.cpc8.Size = New System.Drawing.Size(62, 20)
        Me.cpc8.Name = "cpc8"
        Me.cpc9.Location = New System.Drawing.Point(720, 338)
        Me.cpc9.Size = New System.Drawing.Size(62, 20)
        Me.cpc9.Name = "cpc9"
        Me.cps1.Location = New System.Drawing.Point(652, 138)
        Me.cps1.Size = New System.Drawing.Size(62, 20)
        Me.cps1.Name = "cps1"
        Me.cps2.Location = New System.Drawing.Point(652, 163)
        Me.cps2.Size = New System.Drawing.Size(62, 20)
        Me.cps2.Name = "cps2"
        Me.cps3.Location = New System.Drawing.Point(652, 188)
        Me.cps3.Size = New System.Drawing.Size(62, 20)
        Me.cps3.Name = "cps3"
        Me.cps4.Location = New System.Drawing.Point(652, 213)
        Me.cps4.Size = New System.Drawing.Size(62, 20)
        Me.cps4.Name = "cps4"
        Me.cps5.Location = New System.Drawing.Point(652, 238)
        Me.cps5.Size = New System.Drawing.Size(62, 20)
        Me.cps5.Name = "cps5"
        Me.cps6.Location = New System.Drawing.Point(652, 263)
        Me.cps6.Size = New System.Drawing.Size(62, 20)
        Me.cps6.Name = "cps6"
        Me.cps7.Location = New System.Drawing.Point(652, 288)
        Me.cps7.Size = New System.Drawing.Size(62, 20)
        Me.cps7.Name = "cps7"
        Me.cps8.Location = New System.Drawing.Point(652, 313)
        Me.cps8.Size = New System.Drawing.Size(62, 20)
        Me.cps8.Name = "cps8"
        Me.cps9.Location = New System.Drawing.Point(652, 338)
        Me.cps9.Size = New System.Drawing.Size(62, 20)
        Me.cps9.Name = "cps9"
        Me.desc.Location = New System.Drawing.Point(235, 10)
        Me.desc.Size = New System.Drawing.Size(250, 20)
        Me.desc.Name = "desc"
        Me.Fabricante.Location = New System.Drawing.Point(80, 36)
        Me.Fabricante.Size = New System.Drawing.Size(150, 20)
        Me.Fabricante.Name = "Fabricante"
        Me.fam1.Location = New System.Drawing.Point(10, 138)
        Me.fam1.Size = New System.Drawing.Size(180, 21)
        Me.fam1.Name = "fam1"
        Me.fam2.Location = New System.Drawing.Point(10, 163)
        Me.fam2.Size = New System.Drawing.Size(180, 21)
        Me.fam2.Name = "fam2"
        Me.fam3.Location = New System.Drawing.Point(10, 188)
        Me.fam3.Size = New System.Drawing.Size(180, 21)
        Me.fam3.Name = "fam3"
        Me.fam4.Location = New System.Drawing.Point(10, 213)
        Me.fam4.Size = New System.Drawing.Size(180, 21)
        Me.fam4.Name = "fam4"
        Me.fam5.Location = New System.Drawing.Point(10, 238)
        Me.fam5.Size = New System.Drawing.Size(180, 21)
        Me.fam5.Name = "fam5"
        Me.fam6.Location = New System.Drawing.Point(10, 263)
        Me.fam6.Size = New System.Drawing.Size(180, 21)
        Me.fam6.Name = "fam6"
        Me.fam7.Location = New System.Drawing.Point(10, 288)
        Me.fam7.Size = New System.Drawing.Size(180, 21)
        Me.fam7.Name = "fam7"
        Me.fam8.Location = New System.Drawing.Point(10, 313)
        Me.fam8.Size = New System.Drawing.Size(180, 21)
        Me.fam8.Name = "fam8"
        Me.fam9.Location = New System.Drawing.Point(10, 338)
        Me.fam9.Size = New System.Drawing.Size(180, 21)
        Me.fam9.Name = "fam9"
        Me.fam10.Location = New System.Drawing.Point(10, 363)
        Me.fam10.Size = New System.Drawing.Size(180, 21)
        Me.fam10.Name = "fam10"
        Me.imagenred.Location = New System.Drawing.Point(478, 460)
        Me.imagenred.Size = New System.Drawing.Size(100, 100)
        Me.imagenred.Name = "imagenred"
        Me.imagenred.Visible = False
        Me.Kg.Location = New System.Drawing.Point(535, 36)
        Me.Kg.Size = New System.Drawing.Size(90, 20)
        Me.Kg.Name = "Kg"
        Me.Kg.Text = "Kilogramos"
        Me.ltr.Location = New System.Drawing.Point(460, 36)
        Me.ltr.Size = New System.Drawing.Size(70, 20)
        Me.ltr.Name = "ltr"
        Me.ltr.Text = "Litros"
        Me.medida.Location = New System.Drawing.Point(305, 36)
        Me.medida.Size = New System.Drawing.Size(60, 20)
        Me.medida.Name = "medida"
        Me.Ncod.Location = New System.Drawing.Point(60, 10)
        Me.Ncod.Size = New System.Drawing.Size(80, 20)
        Me.Ncod.Name = "Ncod"
        Me.nom2.Location = New System.Drawing.Point(440, 88)
        Me.nom2.Size = New System.Drawing.Size(200, 20)
        Me.nom2.Name = "nom2"
        Me.PAG.Location = New System.Drawing.Point(200, 138)
        Me.PAG.Size = New System.Drawing.Size(45, 20)
        Me.PAG.Name = "PAG"
        Me.pag2.Location = New System.Drawing.Point(200, 163)
        Me.pag2.Size = New System.Drawing.Size(45, 20)
        Me.pag2.Name = "pag2"
        Me.pag3.Location = New System.Drawing.Point(200, 188)
        Me.pag3.Size = New System.Drawing.Size(45, 20)
        Me.pag3.Name = "pag3"
        Me.pag4.Location = New System.Drawing.Point(200, 213)
        Me.pag4.Size = New System.Drawing.Size(45, 20)
        Me.pag4.Name = "pag4"
        Me.pag5.Location = New System.Drawing.Point(200, 238)
        Me.pag5.Size = New System.Drawing.Size(45, 20)
        Me.pag5.Name = "pag5"
        Me.pag6.Location = New System.Drawing.Point(200, 263)
        Me.pag6.Size = New System.Drawing.Size(45, 20)
        Me.pag6.Name = "pag6"
        Me.pag7.Location = New System.Drawing.Point(200, 288)
        Me.pag7.Size = New System.Drawing.Size(45, 20)
        Me.pag7.Name = "pag7"
        Me.pag8.Location = New System.Drawing.Point(200, 313)
        Me.pag8.Size = New System.Drawing.Size(45, 20)
        Me.pag8.Name = "pag8"
        Me.pag9.Location = New System.Drawing.Point(200, 338)
        Me.pag9.Size = New System.Drawing.Size(45, 20)
        Me.pag9.Name = "pag9"
        Me.pag10.Location = New System.Drawing.Point(200, 363)
        Me.pag10.Size = New System.Drawing.Size(45, 20)
        Me.pag10.Name = "pag10"
        Me.pc1.Location = New System.Drawing.Point(448, 138)
        Me.pc1.Size = New System.Drawing.Size(62, 20)
        Me.pc1.Name = "pc1"
        Me.pc2.Location = New System.Drawing.Point(448, 163)
        Me.pc2.Size = New System.Drawing.Size(62, 20)
        Me.pc2.Name = "pc2"
        Me.pc3.Location = New System.Drawing.Point(448, 188)
        Me.pc3.Size = New System.Drawing.Size(62, 20)
        Me.pc3.Name = "pc3"
        Me.pc4.Location = New System.Drawing.Point(448, 213)
        Me.pc4.Size = New System.Drawing.Size(62, 20)
        Me.pc4.Name = "pc4"
        Me.pc5.Location = New System.Drawing.Point(448, 238)
        Me.pc5.Size = New System.Drawing.Size(62, 20)
        Me.pc5.Name = "pc5"
        Me.pc6.Location = New System.Drawing.Point(448, 263)
        Me.pc6.Size = New System.Drawing.Size(62, 20)
        Me.pc6.Name = "pc6"
        Me.pc7.Location = New System.Drawing.Point(448, 288)
        Me.pc7.Size = New System.Drawing.Size(62, 20)
        Me.pc7.Name = "pc7"
        Me.pc8.Location = New System.Drawing.Point(448, 313)
        Me.pc8.Size = New System.Drawing.Size(62, 20)
        Me.pc8.Name = "pc8"
        Me.pc9.Location = New System.Drawing.Point(448, 338)
        Me.pc9.Size = New System.Drawing.Size(62, 20)
        Me.pc9.Name = "pc9"
        Me.POS.Location = New System.Drawing.Point(255, 138)
        Me.POS.Size = New System.Drawing.Size(45, 20)
        Me.POS.Name = "POS"
        Me.pos2.Location = New System.Drawing.Point(255, 163)
        Me.pos2.Size = New System.Drawing.Size(45, 20)
        Me.pos2.Name = "pos2"
        Me.pos3.Location = New System.Drawing.Point(255, 188)
        Me.pos3.Size = New System.Drawing.Size(45, 20)
        Me.pos3.Name = "pos3"
        Me.pos4.Location = New System.Drawing.Point(255, 213)
        Me.pos4.Size = New System.Drawing.Size(45, 20)
        Me.pos4.Name = "pos4"
        Me.pos5.Location = New System.Drawing.Point(255, 238)
        Me.pos5.Size = New System.Drawing.Size(45, 20)
        Me.pos5.Name = "pos5"
        Me.pos6.Location = New System.Drawing.Point(255, 263)
        Me.pos6.Size = New System.Drawing.Size(45, 20)
        Me.pos6.Name = "pos6"
        Me.pos7.Location = New System.Drawing.Point(255, 288)
        Me.pos7.Size = New System.Drawing.Size(45, 20)
        Me.pos7.Name = "pos7"
        Me.pos8.Location = New System.Drawing.Point(255, 313)
        Me.pos8.Size = New System.Drawing.Size(45, 20)
        Me.pos8.Name = "pos8"
        Me.pos9.Location = New System.Drawing.Point(255, 338)
        Me.pos9.Size = New System.Drawing.Size(45, 20)
        Me.pos9.Name = "pos9"
        Me.pos10.Location = New System.Drawing.Point(255, 363)
        Me.pos10.Size = New System.Drawing.Size(45, 20)
        Me.pos10.Name = "pos10"
        Me.ps1.Location = New System.Drawing.Point(380, 138)
        Me.ps1.Size = New System.Drawing.Size(62, 20)
        Me.ps1.Name = "ps1"
        Me.ps2.Location = New System.Drawing.Point(380, 163)
        Me.ps2.Size = New System.Drawing.Size(62, 20)
        Me.ps2.Name = "ps2"
        Me.ps3.Location = New System.Drawing.Point(380, 188)
        Me.ps3.Size = New System.Drawing.Size(62, 20)
        Me.ps3.Name = "ps3"
        Me.ps4.Location = New System.Drawing.Point(380, 213)
        Me.ps4.Size = New System.Drawing.Size(62, 20)
        Me.ps4.Name = "ps4"
        Me.ps5.Location = New System.Drawing.Point(380, 238)
        Me.ps5.Size = New System.Drawing.Size(62, 20)
        Me.ps5.Name = "ps5"
        Me.ps6.Location = New System.Drawing.Point(380, 263)
        Me.ps6.Size = New System.Drawing.Size(62, 20)
        Me.ps6.Name = "ps6"
        Me.ps7.Location = New System.Drawing.Point(380, 288)
        Me.ps7.Size = New System.Drawing.Size(62, 20)
        Me.ps7.Name = "ps7"
        Me.ps8.Location = New System.Drawing.Point(380, 313)
        Me.ps8.Size = New System.Drawing.Size(62, 20)
        Me.ps8.Name = "ps8"
        Me.ps9.Location = New System.Drawing.Point(380, 338)
        Me.ps9.Size = New System.Drawing.Size(62, 20)
        Me.ps9.Name = "ps9"
        Me.rf1.Location = New System.Drawing.Point(322, 826)
        Me.rf1.Size = New System.Drawing.Size(150, 20)
        Me.rf1.Name = "rf1"
        Me.rf1.Visible = False
        Me.tpc1.Location = New System.Drawing.Point(584, 138)
        Me.tpc1.Size = New System.Drawing.Size(62, 20)
        Me.tpc1.Name = "tpc1"
        Me.tpc2.Location = New System.Drawing.Point(584, 163)
        Me.tpc2.Size = New System.Drawing.Size(62, 20)
        Me.tpc2.Name = "tpc2"
        Me.tpc3.Location = New System.Drawing.Point(584, 188)
        Me.tpc3.Size = New System.Drawing.Size(62, 20)
        Me.tpc3.Name = "tpc3"
        Me.tpc4.Location = New System.Drawing.Point(584, 213)
        Me.tpc4.Size = New System.Drawing.Size(62, 20)
        Me.tpc4.Name = "tpc4"
        Me.tpc5.Location = New System.Drawing.Point(584, 238)
        Me.tpc5.Size = New System.Drawing.Size(62, 20)
        Me.tpc5.Name = "tpc5"
        Me.tpc6.Location = New System.Drawing.Point(584, 263)
        Me.tpc6.Size = New System.Drawing.Size(62, 20)
        Me.tpc6.Name = "tpc6"
        Me.tpc7.Location = New System.Drawing.Point(584, 288)
        Me.tpc7.Size = New System.Drawing.Size(62, 20)
        Me.tpc7.Name = "tpc7"
        Me.tpc8.Location = New System.Drawing.Point(584, 313)
        Me.tpc8.Size = New System.Drawing.Size(62, 20)
        Me.tpc8.Name = "tpc8"
        Me.tpc9.Location = New System.Drawing.Point(584, 338)
        Me.tpc9.Size = New System.Drawing.Size(62, 20)
        Me.tpc9.Name = "tpc9"
        Me.tps1.Location = New System.Drawing.Point(516, 138)
        Me.tps1.Size = New System.Drawing.Size(62, 20)
        Me.tps1.Name = "tps1"
        Me.tps2.Location = New System.Drawing.Point(516, 163)
        Me.tps2.Size = New System.Drawing.Size(62, 20)
        Me.tps2.Name = "tps2"
        Me.tps3.Location = New System.Drawing.Point(516, 188)
        Me.tps3.Size = New System.Drawing.Size(62, 20)
        Me.tps3.Name = "tps3"
        Me.tps4.Location = New System.Drawing.Point(516, 213)
        Me.tps4.Size = New System.Drawing.Size(62, 20)
        Me.tps4.Name = "tps4"
        Me.tps5.Location = New System.Drawing.Point(516, 238)
        Me.tps5.Size = New System.Drawing.Size(62, 20)
        Me.tps5.Name = "tps5"
        Me.tps6.Location = New System.Drawing.Point(516, 263)
        Me.tps6.Size = New System.Drawing.Size(62, 20)
        Me.tps6.Name = "tps6"
        Me.tps7.Location = New System.Drawing.Point(516, 288)
        Me.tps7.Size = New System.Drawing.Size(62, 20)
        Me.tps7.Name = "tps7"
        Me.tps8.Location = New System.Drawing.Point(516, 313)
        Me.tps8.Size = New System.Drawing.Size(62, 20)
        Me.tps8.Name = "tps8"
        Me.tps9.Location = New System.Drawing.Point(516, 338)
        Me.tps9.Size = New System.Drawing.Size(62, 20)
        Me.tps9.Name = "tps9"
        Me.Unidades.Location = New System.Drawing.Point(375, 36)
        Me.Unidades.Size = New System.Drawing.Size(80, 20)
        Me.Unidades.Name = "Unidades"
        Me.Unidades.Text = "Unidades"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.c1, Me.c2, Me.c3, Me.c4, Me.c5, Me.c6})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.c7, Me.c8, Me.c9, Me.c10, Me.c11, Me.c12})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.c13, Me.c15, Me.c16, Me.c17, Me.cant_ingre, Me.CheckBox1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBox2, Me.CheckBox3, Me.CheckBox4, Me.codigo_de_barras, Me.ComboBox1, Me.ComboBox2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox3, Me.ComboBox4, Me.ComboBox5, Me.ComboBox6, Me.ComboBox7, Me.ComboBox8})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox9, Me.ComboBox10, Me.ComboBox11, Me.ComboBox13, Me.ComboBox14, Me.ComboBox15})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox16, Me.ComboBox17, Me.ComboBox18, Me.ComboBox19, Me.ComboBox20, Me.cpc1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cpc2, Me.cpc3, Me.cpc4, Me.cpc5, Me.cpc6, Me.cpc7})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cpc8, Me.cpc9, Me.cps1, Me.cps2, Me.cps3, Me.cps4})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cps5, Me.cps6, Me.cps7, Me.cps8, Me.cps9, Me.desc})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Fabricante, Me.fam1, Me.fam2, Me.fam3, Me.fam4, Me.fam5})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.fam6, Me.fam7, Me.fam8, Me.fam9, Me.fam10, Me.imagenred})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Kg, Me.ltr, Me.medida, Me.Ncod, Me.nom2, Me.PAG})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pag2, Me.pag3, Me.pag4, Me.pag5, Me.pag6, Me.pag7})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pag8, Me.pag9, Me.pag10, Me.pc1, Me.pc2, Me.pc3})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pc4, Me.pc5, Me.pc6, Me.pc7, Me.pc8, Me.pc9})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.POS, Me.pos2, Me.pos3, Me.pos4, Me.pos5, Me.pos6})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pos7, Me.pos8, Me.pos9, Me.pos10, Me.ps1, Me.ps2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ps3, Me.ps4, Me.ps5, Me.ps6, Me.ps7, Me.ps8})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ps9, Me.rf1, Me.tpc1, Me.tpc2, Me.tpc3, Me.tpc4})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tpc5, Me.tpc6, Me.tpc7, Me.tpc8, Me.tpc9, Me.tps1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tps2, Me.tps3, Me.tps4, Me.tps5, Me.tps6, Me.tps7})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tps8, Me.tps9, Me.Unidades})
        Me.AutoScroll = True
        Me.Button1.Location = New System.Drawing.Point(600, 616)
        Me.Button1.Size = New System.Drawing.Size(170, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Guardar"
        Me.Controls.Add(Me.Button1)
        Me.ClientSize = New System.Drawing.Size(790, 651)
        Me.Name = "mod_Art_cod_bar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Modificar Articulo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents c1 As System.Windows.Forms.TextBox
    Friend WithEvents c2 As System.Windows.Forms.TextBox
    Friend WithEvents c3 As System.Windows.Forms.TextBox
    Friend WithEvents c4 As System.Windows.Forms.TextBox
    Friend WithEvents c5 As System.Windows.Forms.TextBox
    Friend WithEvents c6 As System.Windows.Forms.TextBox
    Friend WithEvents c7 As System.Windows.Forms.TextBox
    Friend WithEvents c8 As System.Windows.Forms.TextBox
    Friend WithEvents c9 As System.Windows.Forms.TextBox
    Friend WithEvents c10 As System.Windows.Forms.TextBox
    Friend WithEvents c11 As System.Windows.Forms.TextBox
    Friend WithEvents c12 As System.Windows.Forms.TextBox
    Friend WithEvents c13 As System.Windows.Forms.TextBox
    Friend WithEvents c15 As System.Windows.Forms.TextBox
    Friend WithEvents c16 As System.Windows.Forms.TextBox
    Friend WithEvents c17 As System.Windows.Forms.TextBox
    Friend WithEvents cant_ingre As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents codigo_de_barras As System.Windows.Forms.TextBox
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
    Friend WithEvents cpc1 As System.Windows.Forms.TextBox
    Friend WithEvents cpc2 As System.Windows.Forms.TextBox
    Friend WithEvents cpc3 As System.Windows.Forms.TextBox
    Friend WithEvents cpc4 As System.Windows.Forms.TextBox
    Friend WithEvents cpc5 As System.Windows.Forms.TextBox
    Friend WithEvents cpc6 As System.Windows.Forms.TextBox
    Friend WithEvents cpc7 As System.Windows.Forms.TextBox
    Friend WithEvents cpc8 As System.Windows.Forms.TextBox
    Friend WithEvents cpc9 As System.Windows.Forms.TextBox
    Friend WithEvents cps1 As System.Windows.Forms.TextBox
    Friend WithEvents cps2 As System.Windows.Forms.TextBox
    Friend WithEvents cps3 As System.Windows.Forms.TextBox
    Friend WithEvents cps4 As System.Windows.Forms.TextBox
    Friend WithEvents cps5 As System.Windows.Forms.TextBox
    Friend WithEvents cps6 As System.Windows.Forms.TextBox
    Friend WithEvents cps7 As System.Windows.Forms.TextBox
    Friend WithEvents cps8 As System.Windows.Forms.TextBox
    Friend WithEvents cps9 As System.Windows.Forms.TextBox
    Friend WithEvents desc As System.Windows.Forms.TextBox
    Friend WithEvents Fabricante As System.Windows.Forms.TextBox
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
    Friend WithEvents imagenred As System.Windows.Forms.PictureBox
    Friend WithEvents Kg As System.Windows.Forms.RadioButton
    Friend WithEvents ltr As System.Windows.Forms.RadioButton
    Friend WithEvents medida As System.Windows.Forms.TextBox
    Friend WithEvents Ncod As System.Windows.Forms.TextBox
    Friend WithEvents nom2 As System.Windows.Forms.TextBox
    Friend WithEvents PAG As System.Windows.Forms.TextBox
    Friend WithEvents pag2 As System.Windows.Forms.TextBox
    Friend WithEvents pag3 As System.Windows.Forms.TextBox
    Friend WithEvents pag4 As System.Windows.Forms.TextBox
    Friend WithEvents pag5 As System.Windows.Forms.TextBox
    Friend WithEvents pag6 As System.Windows.Forms.TextBox
    Friend WithEvents pag7 As System.Windows.Forms.TextBox
    Friend WithEvents pag8 As System.Windows.Forms.TextBox
    Friend WithEvents pag9 As System.Windows.Forms.TextBox
    Friend WithEvents pag10 As System.Windows.Forms.TextBox
    Friend WithEvents pc1 As System.Windows.Forms.TextBox
    Friend WithEvents pc2 As System.Windows.Forms.TextBox
    Friend WithEvents pc3 As System.Windows.Forms.TextBox
    Friend WithEvents pc4 As System.Windows.Forms.TextBox
    Friend WithEvents pc5 As System.Windows.Forms.TextBox
    Friend WithEvents pc6 As System.Windows.Forms.TextBox
    Friend WithEvents pc7 As System.Windows.Forms.TextBox
    Friend WithEvents pc8 As System.Windows.Forms.TextBox
    Friend WithEvents pc9 As System.Windows.Forms.TextBox
    Friend WithEvents POS As System.Windows.Forms.TextBox
    Friend WithEvents pos2 As System.Windows.Forms.TextBox
    Friend WithEvents pos3 As System.Windows.Forms.TextBox
    Friend WithEvents pos4 As System.Windows.Forms.TextBox
    Friend WithEvents pos5 As System.Windows.Forms.TextBox
    Friend WithEvents pos6 As System.Windows.Forms.TextBox
    Friend WithEvents pos7 As System.Windows.Forms.TextBox
    Friend WithEvents pos8 As System.Windows.Forms.TextBox
    Friend WithEvents pos9 As System.Windows.Forms.TextBox
    Friend WithEvents pos10 As System.Windows.Forms.TextBox
    Friend WithEvents ps1 As System.Windows.Forms.TextBox
    Friend WithEvents ps2 As System.Windows.Forms.TextBox
    Friend WithEvents ps3 As System.Windows.Forms.TextBox
    Friend WithEvents ps4 As System.Windows.Forms.TextBox
    Friend WithEvents ps5 As System.Windows.Forms.TextBox
    Friend WithEvents ps6 As System.Windows.Forms.TextBox
    Friend WithEvents ps7 As System.Windows.Forms.TextBox
    Friend WithEvents ps8 As System.Windows.Forms.TextBox
    Friend WithEvents ps9 As System.Windows.Forms.TextBox
    Friend WithEvents rf1 As System.Windows.Forms.TextBox
    Friend WithEvents tpc1 As System.Windows.Forms.TextBox
    Friend WithEvents tpc2 As System.Windows.Forms.TextBox
    Friend WithEvents tpc3 As System.Windows.Forms.TextBox
    Friend WithEvents tpc4 As System.Windows.Forms.TextBox
    Friend WithEvents tpc5 As System.Windows.Forms.TextBox
    Friend WithEvents tpc6 As System.Windows.Forms.TextBox
    Friend WithEvents tpc7 As System.Windows.Forms.TextBox
    Friend WithEvents tpc8 As System.Windows.Forms.TextBox
    Friend WithEvents tpc9 As System.Windows.Forms.TextBox
    Friend WithEvents tps1 As System.Windows.Forms.TextBox
    Friend WithEvents tps2 As System.Windows.Forms.TextBox
    Friend WithEvents tps3 As System.Windows.Forms.TextBox
    Friend WithEvents tps4 As System.Windows.Forms.TextBox
    Friend WithEvents tps5 As System.Windows.Forms.TextBox
    Friend WithEvents tps6 As System.Windows.Forms.TextBox
    Friend WithEvents tps7 As System.Windows.Forms.TextBox
    Friend WithEvents tps8 As System.Windows.Forms.TextBox
    Friend WithEvents tps9 As System.Windows.Forms.TextBox
    Friend WithEvents Unidades As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LabelCodigo As System.Windows.Forms.Label
    Friend WithEvents LabelDesc As System.Windows.Forms.Label
    Friend WithEvents LabelCB As System.Windows.Forms.Label
    Friend WithEvents LabelFab As System.Windows.Forms.Label
    Friend WithEvents LabelMed As System.Windows.Forms.Label
    Friend WithEvents LabelIva As System.Windows.Forms.Label
    Friend WithEvents LabelIng As System.Windows.Forms.Label
    Friend WithEvents LabelCantIng As System.Windows.Forms.Label
    Friend WithEvents LabelImagen As System.Windows.Forms.Label
    Friend WithEvents LabelFam As System.Windows.Forms.Label
    Friend WithEvents LabelPag As System.Windows.Forms.Label
    Friend WithEvents LabelPos As System.Windows.Forms.Label
    Friend WithEvents LabelPrecio1 As System.Windows.Forms.Label
    Friend WithEvents LabelImp1 As System.Windows.Forms.Label
    Friend WithEvents LabelPrecio2 As System.Windows.Forms.Label
    Friend WithEvents LabelImp2 As System.Windows.Forms.Label
    Friend WithEvents LabelPrecio3 As System.Windows.Forms.Label
    Friend WithEvents LabelImp3 As System.Windows.Forms.Label
    Friend WithEvents LabelPrecio4 As System.Windows.Forms.Label
    Friend WithEvents LabelImp4 As System.Windows.Forms.Label
    Friend WithEvents LabelPrecio5 As System.Windows.Forms.Label
    Friend WithEvents LabelImp5 As System.Windows.Forms.Label
    Friend WithEvents LabelPrecio6 As System.Windows.Forms.Label
    Friend WithEvents LabelImp6 As System.Windows.Forms.Label
    Friend WithEvents LabelTarifa1 As System.Windows.Forms.Label
    Friend WithEvents LabelTarifa2 As System.Windows.Forms.Label
    Friend WithEvents LabelTarifa3 As System.Windows.Forms.Label
    Friend WithEvents LabelTarifa4 As System.Windows.Forms.Label
    Friend WithEvents LabelTarifa5 As System.Windows.Forms.Label
    Friend WithEvents LabelTarifa6 As System.Windows.Forms.Label
    Friend WithEvents LabelTarifa7 As System.Windows.Forms.Label
    Friend WithEvents LabelTarifa8 As System.Windows.Forms.Label
    Friend WithEvents LabelTarifa9 As System.Windows.Forms.Label
    Friend WithEvents LabelComb As System.Windows.Forms.Label
End Class
