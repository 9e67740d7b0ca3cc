<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class opciones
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.Check3 = New System.Windows.Forms.CheckBox()
        Me.Check4 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.serie_f = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.text_def_p_f = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.TaxRateBox = New System.Windows.Forms.ComboBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.s_moneda = New System.Windows.Forms.ComboBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.pde = New System.Windows.Forms.TextBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.pdea = New System.Windows.Forms.TextBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.diser_per = New System.Windows.Forms.CheckBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.max_sanciones = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.ruta_anexo = New System.Windows.Forms.Label()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.seg_Act_reservas = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.seg_Act_pant = New System.Windows.Forms.TextBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.rut_publi_pant = New System.Windows.Forms.TextBox()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.rut_publi_pie = New System.Windows.Forms.TextBox()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tp1 = New System.Windows.Forms.TextBox()
        Me.tp2 = New System.Windows.Forms.TextBox()
        Me.tp3 = New System.Windows.Forms.TextBox()
        Me.tp4 = New System.Windows.Forms.TextBox()
        Me.tp5 = New System.Windows.Forms.TextBox()
        Me.tp6 = New System.Windows.Forms.TextBox()
        Me.tp7 = New System.Windows.Forms.TextBox()
        Me.tp8 = New System.Windows.Forms.TextBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pass = New System.Windows.Forms.TextBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.prtDialog = New System.Windows.Forms.PrintDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(616, 420)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Check1)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox9)
        Me.TabPage1.Controls.Add(Me.CheckBox15)
        Me.TabPage1.Controls.Add(Me.Check3)
        Me.TabPage1.Controls.Add(Me.Check4)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Check2)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(608, 394)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Impresión"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.ComboBox2)
        Me.TabPage2.Controls.Add(Me.CheckBox5)
        Me.TabPage2.Controls.Add(Me.serie_f)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.text_def_p_f)
        Me.TabPage2.Controls.Add(Me.Button11)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(608, 394)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Facturas"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CheckBox2)
        Me.TabPage3.Controls.Add(Me.CheckBox6)
        Me.TabPage3.Controls.Add(Me.CheckBox3)
        Me.TabPage3.Controls.Add(Me.CheckBox4)
        Me.TabPage3.Controls.Add(Me.CheckBox7)
        Me.TabPage3.Controls.Add(Me.CheckBox8)
        Me.TabPage3.Controls.Add(Me.CheckBox10)
        Me.TabPage3.Controls.Add(Me.CheckBox11)
        Me.TabPage3.Controls.Add(Me.CheckBox16)
        Me.TabPage3.Controls.Add(Me.CheckBox18)
        Me.TabPage3.Controls.Add(Me.CheckBox19)
        Me.TabPage3.Controls.Add(Me.TaxRateBox)
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.s_moneda)
        Me.TabPage3.Controls.Add(Me.Button10)
        Me.TabPage3.Controls.Add(Me.pde)
        Me.TabPage3.Controls.Add(Me.Button14)
        Me.TabPage3.Controls.Add(Me.pdea)
        Me.TabPage3.Controls.Add(Me.Button15)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(608, 394)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TPV"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.RadioButton1)
        Me.TabPage4.Controls.Add(Me.RadioButton2)
        Me.TabPage4.Controls.Add(Me.diser_per)
        Me.TabPage4.Controls.Add(Me.Button12)
        Me.TabPage4.Controls.Add(Me.CheckBox17)
        Me.TabPage4.Controls.Add(Me.CheckBox22)
        Me.TabPage4.Controls.Add(Me.CheckBox23)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.max_sanciones)
        Me.TabPage4.Controls.Add(Me.Button8)
        Me.TabPage4.Controls.Add(Me.Button23)
        Me.TabPage4.Controls.Add(Me.ruta_anexo)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(608, 394)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Usuarios"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.CheckBox12)
        Me.TabPage5.Controls.Add(Me.Button13)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(608, 394)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Sistema"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(608, 394)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Reservas"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Controls.Add(Me.tp1)
        Me.TabPage7.Controls.Add(Me.tp2)
        Me.TabPage7.Controls.Add(Me.tp3)
        Me.TabPage7.Controls.Add(Me.tp4)
        Me.TabPage7.Controls.Add(Me.tp5)
        Me.TabPage7.Controls.Add(Me.tp6)
        Me.TabPage7.Controls.Add(Me.tp7)
        Me.TabPage7.Controls.Add(Me.tp8)
        Me.TabPage7.Controls.Add(Me.Button17)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(608, 394)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Teclas TPV"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.CheckBox13)
        Me.TabPage8.Controls.Add(Me.CheckBox14)
        Me.TabPage8.Controls.Add(Me.Label10)
        Me.TabPage8.Controls.Add(Me.pass)
        Me.TabPage8.Controls.Add(Me.Button16)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(608, 394)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Carta virtual"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Check1
        '
        Me.Check1.AutoSize = True
        Me.Check1.Location = New System.Drawing.Point(12, 12)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(260, 17)
        Me.Check1.TabIndex = 0
        Me.Check1.Text = "Imprimir ticket automáticamente"
        Me.Check1.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 43)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "Imprimir arqueo automáticamente"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(12, 74)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox9.TabIndex = 2
        Me.CheckBox9.Text = "Imprimir ticket enriquecido"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(12, 105)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox15.TabIndex = 3
        Me.CheckBox15.Text = "Desglosar IVAs en el ticket"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'Check3
        '
        Me.Check3.AutoSize = True
        Me.Check3.Location = New System.Drawing.Point(12, 136)
        Me.Check3.Name = "Check3"
        Me.Check3.Size = New System.Drawing.Size(260, 17)
        Me.Check3.TabIndex = 4
        Me.Check3.Text = "Tiene impresora de cocina"
        Me.Check3.UseVisualStyleBackColor = True
        '
        'Check4
        '
        Me.Check4.AutoSize = True
        Me.Check4.Location = New System.Drawing.Point(12, 167)
        Me.Check4.Name = "Check4"
        Me.Check4.Size = New System.Drawing.Size(260, 17)
        Me.Check4.TabIndex = 5
        Me.Check4.Text = "Imprimir en cocina automáticamente"
        Me.Check4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(280, 167)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(130, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Impresora cocina..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(418, 167)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 23)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Prueba cocina"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Check2
        '
        Me.Check2.AutoSize = True
        Me.Check2.Location = New System.Drawing.Point(12, 198)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(260, 17)
        Me.Check2.TabIndex = 8
        Me.Check2.Text = "Cajón portamonedas conectado"
        Me.Check2.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
Me.ComboBox1.Items.AddRange(New Object() {"Seleccionar", "COM1", "COM2", "COM3", "COM4", "LPT1"})
        Me.ComboBox1.Location = New System.Drawing.Point(280, 198)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(130, 21)
        Me.ComboBox1.TabIndex = 9
        '
        'Label16: the five character codes Abrir cajón prints to open the cash drawer
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 232)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Código de apertura del cajón (ASCII):"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(235, 229)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(40, 20)
        Me.TextBox1.TabIndex = 10
        Me.TextBox1.Text = "27"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(280, 229)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(40, 20)
        Me.TextBox2.TabIndex = 11
        Me.TextBox2.Text = "112"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(325, 229)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(40, 20)
        Me.TextBox3.TabIndex = 12
        Me.TextBox3.Text = "0"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(370, 229)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(40, 20)
        Me.TextBox4.TabIndex = 13
        Me.TextBox4.Text = "25"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(415, 229)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(40, 20)
        Me.TextBox5.TabIndex = 14
        Me.TextBox5.Text = "250"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(465, 228)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 23)
        Me.Button4.TabIndex = 15
        Me.Button4.Text = "Abrir cajón"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(12, 12)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(150, 23)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "Impresora facturas..."
        Me.Button7.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
Me.ComboBox2.Items.AddRange(New Object() {"Seleccionar Tipo", "Ticket", "A4"})
        Me.ComboBox2.Location = New System.Drawing.Point(170, 12)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.TabIndex = 1
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(12, 43)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox5.TabIndex = 2
        Me.CheckBox5.Text = "Factura obligatoria"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'serie_f
        '
        Me.serie_f.Location = New System.Drawing.Point(12, 74)
        Me.serie_f.Name = "serie_f"
        Me.serie_f.Size = New System.Drawing.Size(150, 20)
        Me.serie_f.TabIndex = 3
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(170, 74)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(150, 23)
        Me.Button6.TabIndex = 4
        Me.Button6.Text = "Guardar serie"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'text_def_p_f
        '
Me.text_def_p_f.Multiline = True
        Me.text_def_p_f.Location = New System.Drawing.Point(12, 105)
        Me.text_def_p_f.Name = "text_def_p_f"
        Me.text_def_p_f.Size = New System.Drawing.Size(400, 60)
        Me.text_def_p_f.TabIndex = 5
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(420, 105)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(150, 23)
        Me.Button11.TabIndex = 6
        Me.Button11.Text = "Guardar texto"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Text = "Controlar stock"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(280, 12)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox6.TabIndex = 1
        Me.CheckBox6.Text = "Controlar ofertas"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(12, 43)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "No identificar camarero en TPV"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(280, 43)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "Forzar forma de pago"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(12, 74)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox7.TabIndex = 4
        Me.CheckBox7.Text = "Código de barras por defecto"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(280, 74)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox8.TabIndex = 5
        Me.CheckBox8.Text = "Usar botón varios"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(12, 105)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox10.TabIndex = 6
        Me.CheckBox10.Text = "Agrupar líneas iguales"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(280, 105)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox11.TabIndex = 7
        Me.CheckBox11.Text = "Introducir importe al abrir caja"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(12, 136)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox16.TabIndex = 8
        Me.CheckBox16.Text = "Crear ingrediente automáticamente"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(280, 136)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox18.TabIndex = 9
        Me.CheckBox18.Text = "Autogenerar código de barras"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(12, 167)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox19.TabIndex = 10
        Me.CheckBox19.Text = "Chequear tickets aparcados"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'TaxRateBox
        '
        Me.TaxRateBox.FormattingEnabled = True
Me.TaxRateBox.Items.AddRange(New Object() {"0", "4", "10", "21"})
        Me.TaxRateBox.Location = New System.Drawing.Point(12, 198)
        Me.TaxRateBox.Name = "TaxRateBox"
        Me.TaxRateBox.Size = New System.Drawing.Size(100, 21)
        Me.TaxRateBox.TabIndex = 11
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(120, 198)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(160, 23)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "IVA por defecto"
        Me.Button5.UseVisualStyleBackColor = True
        '
        's_moneda
        '
        Me.s_moneda.FormattingEnabled = True
Me.s_moneda.Items.AddRange(New Object() {"€", "$", "£"})
        Me.s_moneda.Location = New System.Drawing.Point(12, 229)
        Me.s_moneda.Name = "s_moneda"
        Me.s_moneda.Size = New System.Drawing.Size(100, 21)
        Me.s_moneda.TabIndex = 13
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(120, 229)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(160, 23)
        Me.Button10.TabIndex = 14
        Me.Button10.Text = "Símbolo moneda"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'pde
        '
        Me.pde.Location = New System.Drawing.Point(12, 260)
        Me.pde.Name = "pde"
        Me.pde.Size = New System.Drawing.Size(100, 20)
        Me.pde.TabIndex = 15
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(120, 260)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(160, 23)
        Me.Button14.TabIndex = 16
        Me.Button14.Text = "Dígitos cód. barras especial"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'pdea
        '
        Me.pdea.Location = New System.Drawing.Point(12, 291)
        Me.pdea.Name = "pdea"
        Me.pdea.Size = New System.Drawing.Size(100, 20)
        Me.pdea.TabIndex = 17
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(120, 291)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(160, 23)
        Me.Button15.TabIndex = 18
        Me.Button15.Text = "Guardar"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(288, 291)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(250, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Dígitos cód. barras especial artículos"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 12)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "Modo pago"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(170, 12)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Modo domiciliación"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'diser_per
        '
        Me.diser_per.AutoSize = True
        Me.diser_per.Location = New System.Drawing.Point(12, 43)
        Me.diser_per.Name = "diser_per"
        Me.diser_per.Size = New System.Drawing.Size(260, 17)
        Me.diser_per.TabIndex = 2
        Me.diser_per.Text = "Diseño de tarjeta personalizado"
        Me.diser_per.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(280, 43)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(150, 23)
        Me.Button12.TabIndex = 3
        Me.Button12.Text = "Diseño de tarjetas..."
        Me.Button12.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(12, 74)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox17.TabIndex = 4
        Me.CheckBox17.Text = "Actualizar fecha de baja automáticamente"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(12, 105)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox22.TabIndex = 5
        Me.CheckBox22.Text = "Controlar tags"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(12, 136)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox23.TabIndex = 6
        Me.CheckBox23.Text = "Imprimir hoja de alta"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Máximo de sanciones"
        '
        'max_sanciones
        '
        Me.max_sanciones.Location = New System.Drawing.Point(170, 167)
        Me.max_sanciones.Name = "max_sanciones"
        Me.max_sanciones.Size = New System.Drawing.Size(60, 20)
        Me.max_sanciones.TabIndex = 8
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(238, 167)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 23)
        Me.Button8.TabIndex = 9
        Me.Button8.Text = "Guardar"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(12, 198)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(100, 23)
        Me.Button23.TabIndex = 10
        Me.Button23.Text = "Anexo..."
        Me.Button23.UseVisualStyleBackColor = True
        '
        'ruta_anexo
        '
        Me.ruta_anexo.Location = New System.Drawing.Point(120, 198)
        Me.ruta_anexo.Name = "ruta_anexo"
        Me.ruta_anexo.Size = New System.Drawing.Size(440, 13)
        Me.ruta_anexo.TabIndex = 11
        Me.ruta_anexo.Text = ""
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox12.TabIndex = 0
        Me.CheckBox12.Text = "Ajustar resolución de pantalla"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(12, 43)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 23)
        Me.Button13.TabIndex = 1
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.seg_Act_reservas)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.seg_Act_pant)
        Me.GroupBox2.Controls.Add(Me.Button18)
        Me.GroupBox2.Controls.Add(Me.CheckBox20)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.CheckBox21)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(580, 250)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ventana de reservas"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(200, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Segundos actualizar reservas"
        '
        'seg_Act_reservas
        '
        Me.seg_Act_reservas.Location = New System.Drawing.Point(220, 20)
        Me.seg_Act_reservas.Name = "seg_Act_reservas"
        Me.seg_Act_reservas.Size = New System.Drawing.Size(60, 20)
        Me.seg_Act_reservas.TabIndex = 1
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(288, 20)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 23)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "Guardar"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 51)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(200, 13)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Segundos actualizar pantalla"
        '
        'seg_Act_pant
        '
        Me.seg_Act_pant.Location = New System.Drawing.Point(220, 51)
        Me.seg_Act_pant.Name = "seg_Act_pant"
        Me.seg_Act_pant.Size = New System.Drawing.Size(60, 20)
        Me.seg_Act_pant.TabIndex = 4
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(288, 51)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(100, 23)
        Me.Button18.TabIndex = 5
        Me.Button18.Text = "Guardar"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(12, 82)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox20.TabIndex = 6
        Me.CheckBox20.Text = "Usar publicidad en páginas"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.rut_publi_pant)
        Me.Panel1.Controls.Add(Me.Button19)
        Me.Panel1.Controls.Add(Me.Button20)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(12, 113)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(540, 30)
        Me.Panel1.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Ruta"
        '
        'rut_publi_pant
        '
        Me.rut_publi_pant.Location = New System.Drawing.Point(72, 4)
        Me.rut_publi_pant.Name = "rut_publi_pant"
        Me.rut_publi_pant.Size = New System.Drawing.Size(300, 20)
        Me.rut_publi_pant.TabIndex = 1
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(380, 4)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(40, 23)
        Me.Button19.TabIndex = 2
        Me.Button19.Text = "..."
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(428, 4)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(80, 23)
        Me.Button20.TabIndex = 3
        Me.Button20.Text = "Guardar"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(12, 149)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox21.TabIndex = 7
        Me.CheckBox21.Text = "Usar publicidad en pie"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.rut_publi_pie)
        Me.Panel2.Controls.Add(Me.Button22)
        Me.Panel2.Controls.Add(Me.Button21)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(12, 180)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(540, 30)
        Me.Panel2.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Ruta"
        '
        'rut_publi_pie
        '
        Me.rut_publi_pie.Location = New System.Drawing.Point(72, 4)
        Me.rut_publi_pie.Name = "rut_publi_pie"
        Me.rut_publi_pie.Size = New System.Drawing.Size(300, 20)
        Me.rut_publi_pie.TabIndex = 1
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(380, 4)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(40, 23)
        Me.Button22.TabIndex = 2
        Me.Button22.Text = "..."
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(428, 4)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(80, 23)
        Me.Button21.TabIndex = 3
        Me.Button21.Text = "Guardar"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Teclas rápidas TPV"
        '
        'tp1
        '
        Me.tp1.Location = New System.Drawing.Point(12, 43)
        Me.tp1.Name = "tp1"
        Me.tp1.Size = New System.Drawing.Size(60, 20)
        Me.tp1.TabIndex = 1
        '
        'tp2
        '
        Me.tp2.Location = New System.Drawing.Point(80, 43)
        Me.tp2.Name = "tp2"
        Me.tp2.Size = New System.Drawing.Size(60, 20)
        Me.tp2.TabIndex = 2
        '
        'tp3
        '
        Me.tp3.Location = New System.Drawing.Point(148, 43)
        Me.tp3.Name = "tp3"
        Me.tp3.Size = New System.Drawing.Size(60, 20)
        Me.tp3.TabIndex = 3
        '
        'tp4
        '
        Me.tp4.Location = New System.Drawing.Point(216, 43)
        Me.tp4.Name = "tp4"
        Me.tp4.Size = New System.Drawing.Size(60, 20)
        Me.tp4.TabIndex = 4
        '
        'tp5
        '
        Me.tp5.Location = New System.Drawing.Point(12, 74)
        Me.tp5.Name = "tp5"
        Me.tp5.Size = New System.Drawing.Size(60, 20)
        Me.tp5.TabIndex = 5
        '
        'tp6
        '
        Me.tp6.Location = New System.Drawing.Point(80, 74)
        Me.tp6.Name = "tp6"
        Me.tp6.Size = New System.Drawing.Size(60, 20)
        Me.tp6.TabIndex = 6
        '
        'tp7
        '
        Me.tp7.Location = New System.Drawing.Point(148, 74)
        Me.tp7.Name = "tp7"
        Me.tp7.Size = New System.Drawing.Size(60, 20)
        Me.tp7.TabIndex = 7
        '
        'tp8
        '
        Me.tp8.Location = New System.Drawing.Point(216, 74)
        Me.tp8.Name = "tp8"
        Me.tp8.Size = New System.Drawing.Size(60, 20)
        Me.tp8.TabIndex = 8
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(12, 105)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(100, 23)
        Me.Button17.TabIndex = 9
        Me.Button17.Text = "Guardar"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox13.TabIndex = 0
        Me.CheckBox13.Text = "Usar carta virtual"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(12, 43)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox14.TabIndex = 1
        Me.CheckBox14.Text = "Carta virtual externa"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Contraseña"
        '
        'pass
        '
        Me.pass.Location = New System.Drawing.Point(120, 74)
        Me.pass.Name = "pass"
        Me.pass.Size = New System.Drawing.Size(120, 20)
        Me.pass.TabIndex = 3
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(248, 74)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(100, 23)
        Me.Button16.TabIndex = 4
        Me.Button16.Text = "Guardar"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(508, 442)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 23)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Guardar y salir"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'opciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 476)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "opciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Check3 As System.Windows.Forms.CheckBox
    Friend WithEvents Check4 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Check2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents serie_f As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents text_def_p_f As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents s_moneda As System.Windows.Forms.ComboBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents pde As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents diser_per As System.Windows.Forms.CheckBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents prtDialog As System.Windows.Forms.PrintDialog
End Class
