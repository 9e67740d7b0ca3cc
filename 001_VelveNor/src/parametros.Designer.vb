<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class parametros
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.DtComboBox1 = New System.Windows.Forms.ComboBox
        Me.DtComboBox2 = New System.Windows.Forms.ComboBox
        Me.DtComboBox3 = New System.Windows.Forms.ComboBox
        Me.DtComboBox4 = New System.Windows.Forms.ComboBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.ItemComboBox5 = New System.Windows.Forms.ComboBox
        Me.RlComboBox5 = New System.Windows.Forms.ComboBox
        Me.DtComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.ItemComboBox10 = New System.Windows.Forms.ComboBox
        Me.RlComboBox10 = New System.Windows.Forms.ComboBox
        Me.DtComboBox10 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.ItemComboBox9 = New System.Windows.Forms.ComboBox
        Me.ItemComboBox8 = New System.Windows.Forms.ComboBox
        Me.ItemComboBox7 = New System.Windows.Forms.ComboBox
        Me.ItemComboBox6 = New System.Windows.Forms.ComboBox
        Me.RlComboBox9 = New System.Windows.Forms.ComboBox
        Me.RlComboBox8 = New System.Windows.Forms.ComboBox
        Me.RlComboBox7 = New System.Windows.Forms.ComboBox
        Me.RlComboBox6 = New System.Windows.Forms.ComboBox
        Me.DtComboBox9 = New System.Windows.Forms.ComboBox
        Me.DtComboBox8 = New System.Windows.Forms.ComboBox
        Me.DtComboBox7 = New System.Windows.Forms.ComboBox
        Me.DtComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.ItemComboBox15 = New System.Windows.Forms.ComboBox
        Me.RlComboBox15 = New System.Windows.Forms.ComboBox
        Me.DtComboBox15 = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.ItemComboBox14 = New System.Windows.Forms.ComboBox
        Me.ItemComboBox13 = New System.Windows.Forms.ComboBox
        Me.ItemComboBox12 = New System.Windows.Forms.ComboBox
        Me.ItemComboBox11 = New System.Windows.Forms.ComboBox
        Me.RlComboBox14 = New System.Windows.Forms.ComboBox
        Me.RlComboBox13 = New System.Windows.Forms.ComboBox
        Me.RlComboBox12 = New System.Windows.Forms.ComboBox
        Me.RlComboBox11 = New System.Windows.Forms.ComboBox
        Me.DtComboBox14 = New System.Windows.Forms.ComboBox
        Me.DtComboBox13 = New System.Windows.Forms.ComboBox
        Me.DtComboBox12 = New System.Windows.Forms.ComboBox
        Me.DtComboBox11 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label21 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.RadioButton16 = New System.Windows.Forms.RadioButton
        Me.RadioButton17 = New System.Windows.Forms.RadioButton
        Me.RadioButton18 = New System.Windows.Forms.RadioButton
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.RadioButton19 = New System.Windows.Forms.RadioButton
        Me.RadioButton20 = New System.Windows.Forms.RadioButton
        Me.RadioButton21 = New System.Windows.Forms.RadioButton
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.RadioButton22 = New System.Windows.Forms.RadioButton
        Me.RadioButton23 = New System.Windows.Forms.RadioButton
        Me.RadioButton24 = New System.Windows.Forms.RadioButton
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.RadioButton25 = New System.Windows.Forms.RadioButton
        Me.RadioButton26 = New System.Windows.Forms.RadioButton
        Me.RadioButton27 = New System.Windows.Forms.RadioButton
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.RadioButton28 = New System.Windows.Forms.RadioButton
        Me.RadioButton29 = New System.Windows.Forms.RadioButton
        Me.RadioButton30 = New System.Windows.Forms.RadioButton
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.RadioButton31 = New System.Windows.Forms.RadioButton
        Me.RadioButton32 = New System.Windows.Forms.RadioButton
        Me.RadioButton33 = New System.Windows.Forms.RadioButton
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.RadioButton34 = New System.Windows.Forms.RadioButton
        Me.RadioButton35 = New System.Windows.Forms.RadioButton
        Me.RadioButton36 = New System.Windows.Forms.RadioButton
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.RadioButton37 = New System.Windows.Forms.RadioButton
        Me.RadioButton38 = New System.Windows.Forms.RadioButton
        Me.RadioButton39 = New System.Windows.Forms.RadioButton
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.RadioButton40 = New System.Windows.Forms.RadioButton
        Me.RadioButton41 = New System.Windows.Forms.RadioButton
        Me.RadioButton42 = New System.Windows.Forms.RadioButton
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.RadioButton43 = New System.Windows.Forms.RadioButton
        Me.RadioButton44 = New System.Windows.Forms.RadioButton
        Me.RadioButton45 = New System.Windows.Forms.RadioButton
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.Group1Label = New System.Windows.Forms.Label
        Me.Group2Label = New System.Windows.Forms.Label
        Me.Group3Label = New System.Windows.Forms.Label
        Me.Group4Label = New System.Windows.Forms.Label
        Me.Group5Label = New System.Windows.Forms.Label
        Me.Group6Label = New System.Windows.Forms.Label
        Me.Group7Label = New System.Windows.Forms.Label
        Me.Group8Label = New System.Windows.Forms.Label
        Me.Group9Label = New System.Windows.Forms.Label
        Me.Group10Label = New System.Windows.Forms.Label
        Me.Group11Label = New System.Windows.Forms.Label
        Me.Group12Label = New System.Windows.Forms.Label
        Me.Group13Label = New System.Windows.Forms.Label
        Me.Group14Label = New System.Windows.Forms.Label
        Me.Group15Label = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Option1Combo = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Option2Combo = New System.Windows.Forms.ComboBox
        Me.Option3Combo = New System.Windows.Forms.ComboBox
        Me.Option4Combo = New System.Windows.Forms.ComboBox
        Me.Option5Combo = New System.Windows.Forms.ComboBox
        Me.Option6Combo = New System.Windows.Forms.ComboBox
        Me.Option7Combo = New System.Windows.Forms.ComboBox
        Me.Option8Combo = New System.Windows.Forms.ComboBox
        Me.Option9Combo = New System.Windows.Forms.ComboBox
        Me.Option10Combo = New System.Windows.Forms.ComboBox
        Me.Option15Combo = New System.Windows.Forms.ComboBox
        Me.Option14Combo = New System.Windows.Forms.ComboBox
        Me.Option13Combo = New System.Windows.Forms.ComboBox
        Me.Option12Combo = New System.Windows.Forms.ComboBox
        Me.Option11Combo = New System.Windows.Forms.ComboBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.ImportOption15 = New System.Windows.Forms.CheckBox
        Me.ImportOption14 = New System.Windows.Forms.CheckBox
        Me.ImportOption13 = New System.Windows.Forms.CheckBox
        Me.ImportOption12 = New System.Windows.Forms.CheckBox
        Me.ImportOption11 = New System.Windows.Forms.CheckBox
        Me.ImportOption10 = New System.Windows.Forms.CheckBox
        Me.ImportOption9 = New System.Windows.Forms.CheckBox
        Me.ImportOption8 = New System.Windows.Forms.CheckBox
        Me.ImportOption7 = New System.Windows.Forms.CheckBox
        Me.ImportOption6 = New System.Windows.Forms.CheckBox
        Me.ImportOption5 = New System.Windows.Forms.CheckBox
        Me.ImportOption4 = New System.Windows.Forms.CheckBox
        Me.ImportOption3 = New System.Windows.Forms.CheckBox
        Me.ImportOption1 = New System.Windows.Forms.CheckBox
        Me.ImportOption2 = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.ParamInput15 = New System.Windows.Forms.TextBox
        Me.ParamInput14 = New System.Windows.Forms.TextBox
        Me.ParamInput13 = New System.Windows.Forms.TextBox
        Me.ParamInput12 = New System.Windows.Forms.TextBox
        Me.ParamInput11 = New System.Windows.Forms.TextBox
        Me.ParamInput10 = New System.Windows.Forms.TextBox
        Me.ParamInput9 = New System.Windows.Forms.TextBox
        Me.ParamInput8 = New System.Windows.Forms.TextBox
        Me.ParamInput7 = New System.Windows.Forms.TextBox
        Me.ParamInput6 = New System.Windows.Forms.TextBox
        Me.ParamInput5 = New System.Windows.Forms.TextBox
        Me.ParamInput4 = New System.Windows.Forms.TextBox
        Me.ParamInput3 = New System.Windows.Forms.TextBox
        Me.ParamInput2 = New System.Windows.Forms.TextBox
        Me.ParamInput1 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(406, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Seg. Apertura"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(412, 70)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(32, 18)
        Me.TextBox1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nº"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(125, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Terminal"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(333, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Rele Nº"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 12)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 12)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 12)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "3"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 153)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 12)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "4"
        '
        'DtComboBox1
        '
        Me.DtComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox1.FormattingEnabled = True
        Me.DtComboBox1.Location = New System.Drawing.Point(122, 69)
        Me.DtComboBox1.Name = "DtComboBox1"
        Me.DtComboBox1.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox1.TabIndex = 9
        '
        'DtComboBox2
        '
        Me.DtComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox2.FormattingEnabled = True
        Me.DtComboBox2.Location = New System.Drawing.Point(122, 96)
        Me.DtComboBox2.Name = "DtComboBox2"
        Me.DtComboBox2.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox2.TabIndex = 10
        '
        'DtComboBox3
        '
        Me.DtComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox3.FormattingEnabled = True
        Me.DtComboBox3.Location = New System.Drawing.Point(122, 123)
        Me.DtComboBox3.Name = "DtComboBox3"
        Me.DtComboBox3.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox3.TabIndex = 11
        '
        'DtComboBox4
        '
        Me.DtComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox4.FormattingEnabled = True
        Me.DtComboBox4.Location = New System.Drawing.Point(122, 150)
        Me.DtComboBox4.Name = "DtComboBox4"
        Me.DtComboBox4.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox4.TabIndex = 12
        '
        'ComboBox5
        '
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.ComboBox5.Location = New System.Drawing.Point(334, 69)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(72, 20)
        Me.ComboBox5.TabIndex = 13
        Me.ComboBox5.Text = "Seleccionar"
        '
        'ComboBox6
        '
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.ComboBox6.Location = New System.Drawing.Point(334, 96)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(72, 20)
        Me.ComboBox6.TabIndex = 14
        Me.ComboBox6.Text = "Seleccionar"
        '
        'ComboBox7
        '
        Me.ComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.ComboBox7.Location = New System.Drawing.Point(334, 123)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(72, 20)
        Me.ComboBox7.TabIndex = 15
        Me.ComboBox7.Text = "Seleccionar"
        '
        'ComboBox8
        '
        Me.ComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.ComboBox8.Location = New System.Drawing.Point(334, 150)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(72, 20)
        Me.ComboBox8.TabIndex = 16
        Me.ComboBox8.Text = "Seleccionar"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(119, 485)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(127, 30)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Guardar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(817, 485)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(122, 30)
        Me.Button2.TabIndex = 18
        Me.Button2.Text = "Cancelar"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(31, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Estado inicial"
        '
        'ComboBox9
        '
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ComboBox9.Location = New System.Drawing.Point(30, 69)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(86, 20)
        Me.ComboBox9.TabIndex = 20
        Me.ComboBox9.Text = "0.- Normal"
        '
        'ComboBox10
        '
        Me.ComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ComboBox10.Location = New System.Drawing.Point(30, 96)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(86, 20)
        Me.ComboBox10.TabIndex = 21
        Me.ComboBox10.Text = "0.- Normal"
        '
        'ComboBox11
        '
        Me.ComboBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ComboBox11.Location = New System.Drawing.Point(30, 123)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(86, 20)
        Me.ComboBox11.TabIndex = 22
        Me.ComboBox11.Text = "0.- Normal"
        '
        'ComboBox12
        '
        Me.ComboBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ComboBox12.Location = New System.Drawing.Point(30, 150)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(86, 20)
        Me.ComboBox12.TabIndex = 23
        Me.ComboBox12.Text = "0.- Normal"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(412, 97)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(32, 18)
        Me.TextBox2.TabIndex = 24
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(412, 124)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(32, 18)
        Me.TextBox3.TabIndex = 25
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(412, 151)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(32, 18)
        Me.TextBox4.TabIndex = 26
        '
        'TextBox52
        '
        Me.TextBox52.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox52.Location = New System.Drawing.Point(412, 178)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(32, 18)
        Me.TextBox52.TabIndex = 31
        '
        'ItemComboBox5
        '
        Me.ItemComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox5.FormattingEnabled = True
        Me.ItemComboBox5.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ItemComboBox5.Location = New System.Drawing.Point(30, 177)
        Me.ItemComboBox5.Name = "ItemComboBox5"
        Me.ItemComboBox5.Size = New System.Drawing.Size(86, 20)
        Me.ItemComboBox5.TabIndex = 30
        Me.ItemComboBox5.Text = "0.- Normal"
        '
        'RlComboBox5
        '
        Me.RlComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RlComboBox5.FormattingEnabled = True
        Me.RlComboBox5.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.RlComboBox5.Location = New System.Drawing.Point(334, 177)
        Me.RlComboBox5.Name = "RlComboBox5"
        Me.RlComboBox5.Size = New System.Drawing.Size(72, 20)
        Me.RlComboBox5.TabIndex = 29
        Me.RlComboBox5.Text = "Seleccionar"
        '
        'DtComboBox5
        '
        Me.DtComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox5.FormattingEnabled = True
        Me.DtComboBox5.Location = New System.Drawing.Point(122, 177)
        Me.DtComboBox5.Name = "DtComboBox5"
        Me.DtComboBox5.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox5.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 180)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 12)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "5"
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(412, 313)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(32, 18)
        Me.TextBox10.TabIndex = 56
        '
        'ItemComboBox10
        '
        Me.ItemComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox10.FormattingEnabled = True
        Me.ItemComboBox10.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ItemComboBox10.Location = New System.Drawing.Point(30, 312)
        Me.ItemComboBox10.Name = "ItemComboBox10"
        Me.ItemComboBox10.Size = New System.Drawing.Size(86, 20)
        Me.ItemComboBox10.TabIndex = 55
        Me.ItemComboBox10.Text = "0.- Normal"
        '
        'RlComboBox10
        '
        Me.RlComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RlComboBox10.FormattingEnabled = True
        Me.RlComboBox10.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.RlComboBox10.Location = New System.Drawing.Point(334, 312)
        Me.RlComboBox10.Name = "RlComboBox10"
        Me.RlComboBox10.Size = New System.Drawing.Size(72, 20)
        Me.RlComboBox10.TabIndex = 54
        Me.RlComboBox10.Text = "Seleccionar"
        '
        'DtComboBox10
        '
        Me.DtComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox10.FormattingEnabled = True
        Me.DtComboBox10.Location = New System.Drawing.Point(122, 312)
        Me.DtComboBox10.Name = "DtComboBox10"
        Me.DtComboBox10.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox10.TabIndex = 53
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 315)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 12)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "10"
        '
        'TextBox9
        '
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(412, 286)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(32, 18)
        Me.TextBox9.TabIndex = 51
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(412, 259)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(32, 18)
        Me.TextBox8.TabIndex = 50
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(412, 232)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(32, 18)
        Me.TextBox7.TabIndex = 49
        '
        'ItemComboBox9
        '
        Me.ItemComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox9.FormattingEnabled = True
        Me.ItemComboBox9.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ItemComboBox9.Location = New System.Drawing.Point(30, 285)
        Me.ItemComboBox9.Name = "ItemComboBox9"
        Me.ItemComboBox9.Size = New System.Drawing.Size(86, 20)
        Me.ItemComboBox9.TabIndex = 48
        Me.ItemComboBox9.Text = "0.- Normal"
        '
        'ItemComboBox8
        '
        Me.ItemComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox8.FormattingEnabled = True
        Me.ItemComboBox8.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ItemComboBox8.Location = New System.Drawing.Point(30, 258)
        Me.ItemComboBox8.Name = "ItemComboBox8"
        Me.ItemComboBox8.Size = New System.Drawing.Size(86, 20)
        Me.ItemComboBox8.TabIndex = 47
        Me.ItemComboBox8.Text = "0.- Normal"
        '
        'ItemComboBox7
        '
        Me.ItemComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox7.FormattingEnabled = True
        Me.ItemComboBox7.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ItemComboBox7.Location = New System.Drawing.Point(30, 231)
        Me.ItemComboBox7.Name = "ItemComboBox7"
        Me.ItemComboBox7.Size = New System.Drawing.Size(86, 20)
        Me.ItemComboBox7.TabIndex = 46
        Me.ItemComboBox7.Text = "0.- Normal"
        '
        'ItemComboBox6
        '
        Me.ItemComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox6.FormattingEnabled = True
        Me.ItemComboBox6.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ItemComboBox6.Location = New System.Drawing.Point(30, 204)
        Me.ItemComboBox6.Name = "ItemComboBox6"
        Me.ItemComboBox6.Size = New System.Drawing.Size(86, 20)
        Me.ItemComboBox6.TabIndex = 45
        Me.ItemComboBox6.Text = "0.- Normal"
        '
        'RlComboBox9
        '
        Me.RlComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RlComboBox9.FormattingEnabled = True
        Me.RlComboBox9.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.RlComboBox9.Location = New System.Drawing.Point(334, 285)
        Me.RlComboBox9.Name = "RlComboBox9"
        Me.RlComboBox9.Size = New System.Drawing.Size(72, 20)
        Me.RlComboBox9.TabIndex = 44
        Me.RlComboBox9.Text = "Seleccionar"
        '
        'RlComboBox8
        '
        Me.RlComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RlComboBox8.FormattingEnabled = True
        Me.RlComboBox8.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.RlComboBox8.Location = New System.Drawing.Point(334, 258)
        Me.RlComboBox8.Name = "RlComboBox8"
        Me.RlComboBox8.Size = New System.Drawing.Size(72, 20)
        Me.RlComboBox8.TabIndex = 43
        Me.RlComboBox8.Text = "Seleccionar"
        '
        'RlComboBox7
        '
        Me.RlComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RlComboBox7.FormattingEnabled = True
        Me.RlComboBox7.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.RlComboBox7.Location = New System.Drawing.Point(334, 231)
        Me.RlComboBox7.Name = "RlComboBox7"
        Me.RlComboBox7.Size = New System.Drawing.Size(72, 20)
        Me.RlComboBox7.TabIndex = 42
        Me.RlComboBox7.Text = "Seleccionar"
        '
        'RlComboBox6
        '
        Me.RlComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RlComboBox6.FormattingEnabled = True
        Me.RlComboBox6.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.RlComboBox6.Location = New System.Drawing.Point(334, 204)
        Me.RlComboBox6.Name = "RlComboBox6"
        Me.RlComboBox6.Size = New System.Drawing.Size(72, 20)
        Me.RlComboBox6.TabIndex = 41
        Me.RlComboBox6.Text = "Seleccionar"
        '
        'DtComboBox9
        '
        Me.DtComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox9.FormattingEnabled = True
        Me.DtComboBox9.Location = New System.Drawing.Point(122, 285)
        Me.DtComboBox9.Name = "DtComboBox9"
        Me.DtComboBox9.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox9.TabIndex = 40
        '
        'DtComboBox8
        '
        Me.DtComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox8.FormattingEnabled = True
        Me.DtComboBox8.Location = New System.Drawing.Point(122, 258)
        Me.DtComboBox8.Name = "DtComboBox8"
        Me.DtComboBox8.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox8.TabIndex = 39
        '
        'DtComboBox7
        '
        Me.DtComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox7.FormattingEnabled = True
        Me.DtComboBox7.Location = New System.Drawing.Point(122, 231)
        Me.DtComboBox7.Name = "DtComboBox7"
        Me.DtComboBox7.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox7.TabIndex = 38
        '
        'DtComboBox6
        '
        Me.DtComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox6.FormattingEnabled = True
        Me.DtComboBox6.Location = New System.Drawing.Point(122, 204)
        Me.DtComboBox6.Name = "DtComboBox6"
        Me.DtComboBox6.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox6.TabIndex = 37
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 288)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(10, 12)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "9"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 261)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 12)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "8"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 234)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(10, 12)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "7"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 208)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 12)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "6"
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(412, 205)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(32, 18)
        Me.TextBox6.TabIndex = 32
        '
        'TextBox15
        '
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(412, 448)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(32, 18)
        Me.TextBox15.TabIndex = 81
        '
        'ItemComboBox15
        '
        Me.ItemComboBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox15.FormattingEnabled = True
        Me.ItemComboBox15.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ItemComboBox15.Location = New System.Drawing.Point(30, 447)
        Me.ItemComboBox15.Name = "ItemComboBox15"
        Me.ItemComboBox15.Size = New System.Drawing.Size(86, 20)
        Me.ItemComboBox15.TabIndex = 80
        Me.ItemComboBox15.Text = "0.- Normal"
        '
        'RlComboBox15
        '
        Me.RlComboBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RlComboBox15.FormattingEnabled = True
        Me.RlComboBox15.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.RlComboBox15.Location = New System.Drawing.Point(334, 447)
        Me.RlComboBox15.Name = "RlComboBox15"
        Me.RlComboBox15.Size = New System.Drawing.Size(72, 20)
        Me.RlComboBox15.TabIndex = 79
        Me.RlComboBox15.Text = "Seleccionar"
        '
        'DtComboBox15
        '
        Me.DtComboBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox15.FormattingEnabled = True
        Me.DtComboBox15.Location = New System.Drawing.Point(122, 447)
        Me.DtComboBox15.Name = "DtComboBox15"
        Me.DtComboBox15.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox15.TabIndex = 78
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 450)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 12)
        Me.Label16.TabIndex = 77
        Me.Label16.Text = "15"
        '
        'TextBox14
        '
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(412, 421)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(32, 18)
        Me.TextBox14.TabIndex = 76
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(412, 394)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(32, 18)
        Me.TextBox13.TabIndex = 75
        '
        'TextBox12
        '
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(412, 367)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(32, 18)
        Me.TextBox12.TabIndex = 74
        '
        'ItemComboBox14
        '
        Me.ItemComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox14.FormattingEnabled = True
        Me.ItemComboBox14.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ItemComboBox14.Location = New System.Drawing.Point(30, 420)
        Me.ItemComboBox14.Name = "ItemComboBox14"
        Me.ItemComboBox14.Size = New System.Drawing.Size(86, 20)
        Me.ItemComboBox14.TabIndex = 73
        Me.ItemComboBox14.Text = "0.- Normal"
        '
        'ItemComboBox13
        '
        Me.ItemComboBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox13.FormattingEnabled = True
        Me.ItemComboBox13.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ItemComboBox13.Location = New System.Drawing.Point(30, 393)
        Me.ItemComboBox13.Name = "ItemComboBox13"
        Me.ItemComboBox13.Size = New System.Drawing.Size(86, 20)
        Me.ItemComboBox13.TabIndex = 72
        Me.ItemComboBox13.Text = "0.- Normal"
        '
        'ItemComboBox12
        '
        Me.ItemComboBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox12.FormattingEnabled = True
        Me.ItemComboBox12.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ItemComboBox12.Location = New System.Drawing.Point(30, 366)
        Me.ItemComboBox12.Name = "ItemComboBox12"
        Me.ItemComboBox12.Size = New System.Drawing.Size(86, 20)
        Me.ItemComboBox12.TabIndex = 71
        Me.ItemComboBox12.Text = "0.- Normal"
        '
        'ItemComboBox11
        '
        Me.ItemComboBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox11.FormattingEnabled = True
        Me.ItemComboBox11.Items.AddRange(New Object() {"0 .- Normal", "1.-  Bloqueada", "2.- Seguridad"})
        Me.ItemComboBox11.Location = New System.Drawing.Point(30, 339)
        Me.ItemComboBox11.Name = "ItemComboBox11"
        Me.ItemComboBox11.Size = New System.Drawing.Size(86, 20)
        Me.ItemComboBox11.TabIndex = 70
        Me.ItemComboBox11.Text = "0.- Normal"
        '
        'RlComboBox14
        '
        Me.RlComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RlComboBox14.FormattingEnabled = True
        Me.RlComboBox14.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.RlComboBox14.Location = New System.Drawing.Point(334, 420)
        Me.RlComboBox14.Name = "RlComboBox14"
        Me.RlComboBox14.Size = New System.Drawing.Size(72, 20)
        Me.RlComboBox14.TabIndex = 69
        Me.RlComboBox14.Text = "Seleccionar"
        '
        'RlComboBox13
        '
        Me.RlComboBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RlComboBox13.FormattingEnabled = True
        Me.RlComboBox13.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.RlComboBox13.Location = New System.Drawing.Point(334, 393)
        Me.RlComboBox13.Name = "RlComboBox13"
        Me.RlComboBox13.Size = New System.Drawing.Size(72, 20)
        Me.RlComboBox13.TabIndex = 68
        Me.RlComboBox13.Text = "Seleccionar"
        '
        'RlComboBox12
        '
        Me.RlComboBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RlComboBox12.FormattingEnabled = True
        Me.RlComboBox12.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.RlComboBox12.Location = New System.Drawing.Point(334, 366)
        Me.RlComboBox12.Name = "RlComboBox12"
        Me.RlComboBox12.Size = New System.Drawing.Size(72, 20)
        Me.RlComboBox12.TabIndex = 67
        Me.RlComboBox12.Text = "Seleccionar"
        '
        'RlComboBox11
        '
        Me.RlComboBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RlComboBox11.FormattingEnabled = True
        Me.RlComboBox11.Items.AddRange(New Object() {"Seleccionar", "1", "2", "3", "4"})
        Me.RlComboBox11.Location = New System.Drawing.Point(334, 339)
        Me.RlComboBox11.Name = "RlComboBox11"
        Me.RlComboBox11.Size = New System.Drawing.Size(72, 20)
        Me.RlComboBox11.TabIndex = 66
        Me.RlComboBox11.Text = "Seleccionar"
        '
        'DtComboBox14
        '
        Me.DtComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox14.FormattingEnabled = True
        Me.DtComboBox14.Location = New System.Drawing.Point(122, 420)
        Me.DtComboBox14.Name = "DtComboBox14"
        Me.DtComboBox14.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox14.TabIndex = 65
        '
        'DtComboBox13
        '
        Me.DtComboBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox13.FormattingEnabled = True
        Me.DtComboBox13.Location = New System.Drawing.Point(122, 393)
        Me.DtComboBox13.Name = "DtComboBox13"
        Me.DtComboBox13.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox13.TabIndex = 64
        '
        'DtComboBox12
        '
        Me.DtComboBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox12.FormattingEnabled = True
        Me.DtComboBox12.Location = New System.Drawing.Point(122, 366)
        Me.DtComboBox12.Name = "DtComboBox12"
        Me.DtComboBox12.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox12.TabIndex = 63
        '
        'DtComboBox11
        '
        Me.DtComboBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtComboBox11.FormattingEnabled = True
        Me.DtComboBox11.Location = New System.Drawing.Point(122, 339)
        Me.DtComboBox11.Name = "DtComboBox11"
        Me.DtComboBox11.Size = New System.Drawing.Size(124, 20)
        Me.DtComboBox11.TabIndex = 62
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(7, 423)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(15, 12)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "14"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 396)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 12)
        Me.Label18.TabIndex = 60
        Me.Label18.Text = "13"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(7, 369)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 12)
        Me.Label19.TabIndex = 59
        Me.Label19.Text = "12"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(7, 343)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(15, 12)
        Me.Label20.TabIndex = 58
        Me.Label20.Text = "11"
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(412, 340)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(32, 18)
        Me.TextBox11.TabIndex = 57
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(467, 66)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(210, 23)
        Me.Panel1.TabIndex = 82
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton3.TabIndex = 83
        Me.RadioButton3.Text = "Salida"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Entrada"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "Entrada/Salida"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(494, 45)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 12)
        Me.Label21.TabIndex = 83
        Me.Label21.Text = "Tipo de Puerta "
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButton4)
        Me.Panel2.Controls.Add(Me.RadioButton5)
        Me.Panel2.Controls.Add(Me.RadioButton6)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(467, 93)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(210, 23)
        Me.Panel2.TabIndex = 84
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton4.TabIndex = 83
        Me.RadioButton4.Text = "Salida"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton5.TabIndex = 1
        Me.RadioButton5.Text = "Entrada"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton6.TabIndex = 0
        Me.RadioButton6.Text = "Entrada/Salida"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.RadioButton7)
        Me.Panel3.Controls.Add(Me.RadioButton8)
        Me.Panel3.Controls.Add(Me.RadioButton9)
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(467, 120)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(210, 23)
        Me.Panel3.TabIndex = 85
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton7.TabIndex = 83
        Me.RadioButton7.Text = "Salida"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton8.TabIndex = 1
        Me.RadioButton8.Text = "Entrada"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton9.TabIndex = 0
        Me.RadioButton9.Text = "Entrada/Salida"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.RadioButton10)
        Me.Panel4.Controls.Add(Me.RadioButton11)
        Me.Panel4.Controls.Add(Me.RadioButton12)
        Me.Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.Location = New System.Drawing.Point(467, 147)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(210, 23)
        Me.Panel4.TabIndex = 85
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton10.TabIndex = 83
        Me.RadioButton10.Text = "Salida"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton11.TabIndex = 1
        Me.RadioButton11.Text = "Entrada"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton12.TabIndex = 0
        Me.RadioButton12.Text = "Entrada/Salida"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RadioButton13)
        Me.Panel5.Controls.Add(Me.RadioButton14)
        Me.Panel5.Controls.Add(Me.RadioButton15)
        Me.Panel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(467, 174)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(210, 23)
        Me.Panel5.TabIndex = 85
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton13.TabIndex = 83
        Me.RadioButton13.Text = "Salida"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton14.TabIndex = 1
        Me.RadioButton14.Text = "Entrada"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton15.TabIndex = 0
        Me.RadioButton15.Text = "Entrada/Salida"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.RadioButton16)
        Me.Panel6.Controls.Add(Me.RadioButton17)
        Me.Panel6.Controls.Add(Me.RadioButton18)
        Me.Panel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(467, 201)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(210, 23)
        Me.Panel6.TabIndex = 85
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton16.TabIndex = 83
        Me.RadioButton16.Text = "Salida"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton17.TabIndex = 1
        Me.RadioButton17.Text = "Entrada"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton18.TabIndex = 0
        Me.RadioButton18.Text = "Entrada/Salida"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.RadioButton19)
        Me.Panel7.Controls.Add(Me.RadioButton20)
        Me.Panel7.Controls.Add(Me.RadioButton21)
        Me.Panel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(467, 228)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(210, 23)
        Me.Panel7.TabIndex = 85
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton19.TabIndex = 83
        Me.RadioButton19.Text = "Salida"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton20.TabIndex = 1
        Me.RadioButton20.Text = "Entrada"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton21.TabIndex = 0
        Me.RadioButton21.Text = "Entrada/Salida"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.RadioButton22)
        Me.Panel8.Controls.Add(Me.RadioButton23)
        Me.Panel8.Controls.Add(Me.RadioButton24)
        Me.Panel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel8.Location = New System.Drawing.Point(467, 255)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(210, 23)
        Me.Panel8.TabIndex = 85
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton22.TabIndex = 83
        Me.RadioButton22.Text = "Salida"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton23.TabIndex = 1
        Me.RadioButton23.Text = "Entrada"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton24.TabIndex = 0
        Me.RadioButton24.Text = "Entrada/Salida"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.RadioButton25)
        Me.Panel9.Controls.Add(Me.RadioButton26)
        Me.Panel9.Controls.Add(Me.RadioButton27)
        Me.Panel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(467, 282)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(210, 23)
        Me.Panel9.TabIndex = 85
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton25.TabIndex = 83
        Me.RadioButton25.Text = "Salida"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton26.TabIndex = 1
        Me.RadioButton26.Text = "Entrada"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton27.TabIndex = 0
        Me.RadioButton27.Text = "Entrada/Salida"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.RadioButton28)
        Me.Panel10.Controls.Add(Me.RadioButton29)
        Me.Panel10.Controls.Add(Me.RadioButton30)
        Me.Panel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel10.Location = New System.Drawing.Point(467, 309)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(210, 23)
        Me.Panel10.TabIndex = 85
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton28.TabIndex = 83
        Me.RadioButton28.Text = "Salida"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton29.TabIndex = 1
        Me.RadioButton29.Text = "Entrada"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton30.TabIndex = 0
        Me.RadioButton30.Text = "Entrada/Salida"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.RadioButton31)
        Me.Panel11.Controls.Add(Me.RadioButton32)
        Me.Panel11.Controls.Add(Me.RadioButton33)
        Me.Panel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel11.Location = New System.Drawing.Point(467, 336)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(210, 23)
        Me.Panel11.TabIndex = 85
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton31.TabIndex = 83
        Me.RadioButton31.Text = "Salida"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton32.TabIndex = 1
        Me.RadioButton32.Text = "Entrada"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton33.TabIndex = 0
        Me.RadioButton33.Text = "Entrada/Salida"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.RadioButton34)
        Me.Panel12.Controls.Add(Me.RadioButton35)
        Me.Panel12.Controls.Add(Me.RadioButton36)
        Me.Panel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel12.Location = New System.Drawing.Point(467, 363)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(210, 23)
        Me.Panel12.TabIndex = 85
        '
        'RadioButton34
        '
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton34.TabIndex = 83
        Me.RadioButton34.Text = "Salida"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'RadioButton35
        '
        Me.RadioButton35.AutoSize = True
        Me.RadioButton35.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton35.TabIndex = 1
        Me.RadioButton35.Text = "Entrada"
        Me.RadioButton35.UseVisualStyleBackColor = True
        '
        'RadioButton36
        '
        Me.RadioButton36.AutoSize = True
        Me.RadioButton36.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton36.TabIndex = 0
        Me.RadioButton36.Text = "Entrada/Salida"
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.RadioButton37)
        Me.Panel13.Controls.Add(Me.RadioButton38)
        Me.Panel13.Controls.Add(Me.RadioButton39)
        Me.Panel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel13.Location = New System.Drawing.Point(467, 390)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(210, 23)
        Me.Panel13.TabIndex = 85
        '
        'RadioButton37
        '
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton37.TabIndex = 83
        Me.RadioButton37.Text = "Salida"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'RadioButton38
        '
        Me.RadioButton38.AutoSize = True
        Me.RadioButton38.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton38.TabIndex = 1
        Me.RadioButton38.Text = "Entrada"
        Me.RadioButton38.UseVisualStyleBackColor = True
        '
        'RadioButton39
        '
        Me.RadioButton39.AutoSize = True
        Me.RadioButton39.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton39.TabIndex = 0
        Me.RadioButton39.Text = "Entrada/Salida"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.RadioButton40)
        Me.Panel14.Controls.Add(Me.RadioButton41)
        Me.Panel14.Controls.Add(Me.RadioButton42)
        Me.Panel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel14.Location = New System.Drawing.Point(467, 417)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(210, 23)
        Me.Panel14.TabIndex = 85
        '
        'RadioButton40
        '
        Me.RadioButton40.AutoSize = True
        Me.RadioButton40.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton40.Name = "RadioButton40"
        Me.RadioButton40.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton40.TabIndex = 83
        Me.RadioButton40.Text = "Salida"
        Me.RadioButton40.UseVisualStyleBackColor = True
        '
        'RadioButton41
        '
        Me.RadioButton41.AutoSize = True
        Me.RadioButton41.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton41.Name = "RadioButton41"
        Me.RadioButton41.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton41.TabIndex = 1
        Me.RadioButton41.Text = "Entrada"
        Me.RadioButton41.UseVisualStyleBackColor = True
        '
        'RadioButton42
        '
        Me.RadioButton42.AutoSize = True
        Me.RadioButton42.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton42.Name = "RadioButton42"
        Me.RadioButton42.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton42.TabIndex = 0
        Me.RadioButton42.Text = "Entrada/Salida"
        Me.RadioButton42.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.RadioButton43)
        Me.Panel15.Controls.Add(Me.RadioButton44)
        Me.Panel15.Controls.Add(Me.RadioButton45)
        Me.Panel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel15.Location = New System.Drawing.Point(467, 444)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(210, 23)
        Me.Panel15.TabIndex = 85
        '
        'RadioButton43
        '
        Me.RadioButton43.AutoSize = True
        Me.RadioButton43.Location = New System.Drawing.Point(151, 6)
        Me.RadioButton43.Name = "RadioButton43"
        Me.RadioButton43.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton43.TabIndex = 83
        Me.RadioButton43.Text = "Salida"
        Me.RadioButton43.UseVisualStyleBackColor = True
        '
        'RadioButton44
        '
        Me.RadioButton44.AutoSize = True
        Me.RadioButton44.Location = New System.Drawing.Point(90, 6)
        Me.RadioButton44.Name = "RadioButton44"
        Me.RadioButton44.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton44.TabIndex = 1
        Me.RadioButton44.Text = "Entrada"
        Me.RadioButton44.UseVisualStyleBackColor = True
        '
        'RadioButton45
        '
        Me.RadioButton45.AutoSize = True
        Me.RadioButton45.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton45.Name = "RadioButton45"
        Me.RadioButton45.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton45.TabIndex = 0
        Me.RadioButton45.Text = "Entrada/Salida"
        Me.RadioButton45.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(684, 98)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox2.TabIndex = 86
        Me.CheckBox2.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(684, 73)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox1.TabIndex = 87
        Me.CheckBox1.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(684, 126)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox3.TabIndex = 88
        Me.CheckBox3.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(684, 153)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox4.TabIndex = 89
        Me.CheckBox4.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(684, 180)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox5.TabIndex = 90
        Me.CheckBox5.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(684, 207)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox6.TabIndex = 91
        Me.CheckBox6.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(684, 234)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox7.TabIndex = 92
        Me.CheckBox7.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(684, 261)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox8.TabIndex = 93
        Me.CheckBox8.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(684, 288)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox9.TabIndex = 94
        Me.CheckBox9.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(684, 315)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox10.TabIndex = 95
        Me.CheckBox10.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.Location = New System.Drawing.Point(684, 342)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox11.TabIndex = 96
        Me.CheckBox11.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.Location = New System.Drawing.Point(684, 369)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox12.TabIndex = 97
        Me.CheckBox12.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox13.Location = New System.Drawing.Point(684, 396)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox13.TabIndex = 98
        Me.CheckBox13.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox14.Location = New System.Drawing.Point(684, 423)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox14.TabIndex = 99
        Me.CheckBox14.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox15.Location = New System.Drawing.Point(684, 450)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox15.TabIndex = 100
        Me.CheckBox15.Text = "Obligatorio Tarjeta + Password"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'Group1Label
        '
        Me.Group1Label.AutoSize = True
        Me.Group1Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group1Label.Location = New System.Drawing.Point(448, 71)
        Me.Group1Label.Name = "Group1Label"
        Me.Group1Label.Size = New System.Drawing.Size(17, 12)
        Me.Group1Label.TabIndex = 101
        Me.Group1Label.Text = "ES"
        '
        'Group2Label
        '
        Me.Group2Label.AutoSize = True
        Me.Group2Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group2Label.Location = New System.Drawing.Point(448, 98)
        Me.Group2Label.Name = "Group2Label"
        Me.Group2Label.Size = New System.Drawing.Size(17, 12)
        Me.Group2Label.TabIndex = 102
        Me.Group2Label.Text = "ES"
        '
        'Group3Label
        '
        Me.Group3Label.AutoSize = True
        Me.Group3Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group3Label.Location = New System.Drawing.Point(448, 125)
        Me.Group3Label.Name = "Group3Label"
        Me.Group3Label.Size = New System.Drawing.Size(17, 12)
        Me.Group3Label.TabIndex = 103
        Me.Group3Label.Text = "ES"
        '
        'Group4Label
        '
        Me.Group4Label.AutoSize = True
        Me.Group4Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group4Label.Location = New System.Drawing.Point(448, 153)
        Me.Group4Label.Name = "Group4Label"
        Me.Group4Label.Size = New System.Drawing.Size(17, 12)
        Me.Group4Label.TabIndex = 104
        Me.Group4Label.Text = "ES"
        '
        'Group5Label
        '
        Me.Group5Label.AutoSize = True
        Me.Group5Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group5Label.Location = New System.Drawing.Point(448, 182)
        Me.Group5Label.Name = "Group5Label"
        Me.Group5Label.Size = New System.Drawing.Size(17, 12)
        Me.Group5Label.TabIndex = 105
        Me.Group5Label.Text = "ES"
        '
        'Group6Label
        '
        Me.Group6Label.AutoSize = True
        Me.Group6Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group6Label.Location = New System.Drawing.Point(448, 206)
        Me.Group6Label.Name = "Group6Label"
        Me.Group6Label.Size = New System.Drawing.Size(17, 12)
        Me.Group6Label.TabIndex = 106
        Me.Group6Label.Text = "ES"
        '
        'Group7Label
        '
        Me.Group7Label.AutoSize = True
        Me.Group7Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group7Label.Location = New System.Drawing.Point(448, 235)
        Me.Group7Label.Name = "Group7Label"
        Me.Group7Label.Size = New System.Drawing.Size(17, 12)
        Me.Group7Label.TabIndex = 107
        Me.Group7Label.Text = "ES"
        '
        'Group8Label
        '
        Me.Group8Label.AutoSize = True
        Me.Group8Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group8Label.Location = New System.Drawing.Point(448, 260)
        Me.Group8Label.Name = "Group8Label"
        Me.Group8Label.Size = New System.Drawing.Size(17, 12)
        Me.Group8Label.TabIndex = 108
        Me.Group8Label.Text = "ES"
        '
        'Group9Label
        '
        Me.Group9Label.AutoSize = True
        Me.Group9Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group9Label.Location = New System.Drawing.Point(448, 287)
        Me.Group9Label.Name = "Group9Label"
        Me.Group9Label.Size = New System.Drawing.Size(17, 12)
        Me.Group9Label.TabIndex = 109
        Me.Group9Label.Text = "ES"
        '
        'Group10Label
        '
        Me.Group10Label.AutoSize = True
        Me.Group10Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group10Label.Location = New System.Drawing.Point(448, 316)
        Me.Group10Label.Name = "Group10Label"
        Me.Group10Label.Size = New System.Drawing.Size(17, 12)
        Me.Group10Label.TabIndex = 110
        Me.Group10Label.Text = "ES"
        '
        'Group11Label
        '
        Me.Group11Label.AutoSize = True
        Me.Group11Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group11Label.Location = New System.Drawing.Point(448, 341)
        Me.Group11Label.Name = "Group11Label"
        Me.Group11Label.Size = New System.Drawing.Size(17, 12)
        Me.Group11Label.TabIndex = 111
        Me.Group11Label.Text = "ES"
        '
        'Group12Label
        '
        Me.Group12Label.AutoSize = True
        Me.Group12Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group12Label.Location = New System.Drawing.Point(448, 368)
        Me.Group12Label.Name = "Group12Label"
        Me.Group12Label.Size = New System.Drawing.Size(17, 12)
        Me.Group12Label.TabIndex = 112
        Me.Group12Label.Text = "ES"
        '
        'Group13Label
        '
        Me.Group13Label.AutoSize = True
        Me.Group13Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group13Label.Location = New System.Drawing.Point(448, 396)
        Me.Group13Label.Name = "Group13Label"
        Me.Group13Label.Size = New System.Drawing.Size(17, 12)
        Me.Group13Label.TabIndex = 113
        Me.Group13Label.Text = "ES"
        '
        'Group14Label
        '
        Me.Group14Label.AutoSize = True
        Me.Group14Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group14Label.Location = New System.Drawing.Point(448, 422)
        Me.Group14Label.Name = "Group14Label"
        Me.Group14Label.Size = New System.Drawing.Size(17, 12)
        Me.Group14Label.TabIndex = 114
        Me.Group14Label.Text = "ES"
        '
        'Group15Label
        '
        Me.Group15Label.AutoSize = True
        Me.Group15Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group15Label.Location = New System.Drawing.Point(448, 450)
        Me.Group15Label.Name = "Group15Label"
        Me.Group15Label.Size = New System.Drawing.Size(17, 12)
        Me.Group15Label.TabIndex = 115
        Me.Group15Label.Text = "ES"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(263, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(31, 12)
        Me.Label22.TabIndex = 116
        Me.Label22.Text = "Lector"
        '
        'Option1Combo
        '
        Me.Option1Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option1Combo.FormattingEnabled = True
        Me.Option1Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option1Combo.Location = New System.Drawing.Point(252, 69)
        Me.Option1Combo.Name = "Option1Combo"
        Me.Option1Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option1Combo.TabIndex = 117
        Me.Option1Combo.Text = "Cualquiera"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(4, 34)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 12)
        Me.Label23.TabIndex = 118
        Me.Label23.Text = "Puerta"
        '
        'Option2Combo
        '
        Me.Option2Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option2Combo.FormattingEnabled = True
        Me.Option2Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option2Combo.Location = New System.Drawing.Point(252, 97)
        Me.Option2Combo.Name = "Option2Combo"
        Me.Option2Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option2Combo.TabIndex = 119
        Me.Option2Combo.Text = "Cualquiera"
        '
        'Option3Combo
        '
        Me.Option3Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option3Combo.FormattingEnabled = True
        Me.Option3Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option3Combo.Location = New System.Drawing.Point(252, 123)
        Me.Option3Combo.Name = "Option3Combo"
        Me.Option3Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option3Combo.TabIndex = 120
        Me.Option3Combo.Text = "Cualquiera"
        '
        'Option4Combo
        '
        Me.Option4Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option4Combo.FormattingEnabled = True
        Me.Option4Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option4Combo.Location = New System.Drawing.Point(252, 151)
        Me.Option4Combo.Name = "Option4Combo"
        Me.Option4Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option4Combo.TabIndex = 121
        Me.Option4Combo.Text = "Cualquiera"
        '
        'Option5Combo
        '
        Me.Option5Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option5Combo.FormattingEnabled = True
        Me.Option5Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option5Combo.Location = New System.Drawing.Point(252, 177)
        Me.Option5Combo.Name = "Option5Combo"
        Me.Option5Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option5Combo.TabIndex = 122
        Me.Option5Combo.Text = "Cualquiera"
        '
        'Option6Combo
        '
        Me.Option6Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option6Combo.FormattingEnabled = True
        Me.Option6Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option6Combo.Location = New System.Drawing.Point(252, 204)
        Me.Option6Combo.Name = "Option6Combo"
        Me.Option6Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option6Combo.TabIndex = 123
        Me.Option6Combo.Text = "Cualquiera"
        '
        'Option7Combo
        '
        Me.Option7Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option7Combo.FormattingEnabled = True
        Me.Option7Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option7Combo.Location = New System.Drawing.Point(252, 231)
        Me.Option7Combo.Name = "Option7Combo"
        Me.Option7Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option7Combo.TabIndex = 124
        Me.Option7Combo.Text = "Cualquiera"
        '
        'Option8Combo
        '
        Me.Option8Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option8Combo.FormattingEnabled = True
        Me.Option8Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option8Combo.Location = New System.Drawing.Point(252, 258)
        Me.Option8Combo.Name = "Option8Combo"
        Me.Option8Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option8Combo.TabIndex = 125
        Me.Option8Combo.Text = "Cualquiera"
        '
        'Option9Combo
        '
        Me.Option9Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option9Combo.FormattingEnabled = True
        Me.Option9Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option9Combo.Location = New System.Drawing.Point(252, 285)
        Me.Option9Combo.Name = "Option9Combo"
        Me.Option9Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option9Combo.TabIndex = 126
        Me.Option9Combo.Text = "Cualquiera"
        '
        'Option10Combo
        '
        Me.Option10Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option10Combo.FormattingEnabled = True
        Me.Option10Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option10Combo.Location = New System.Drawing.Point(252, 313)
        Me.Option10Combo.Name = "Option10Combo"
        Me.Option10Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option10Combo.TabIndex = 127
        Me.Option10Combo.Text = "Cualquiera"
        '
        'Option15Combo
        '
        Me.Option15Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option15Combo.FormattingEnabled = True
        Me.Option15Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option15Combo.Location = New System.Drawing.Point(251, 448)
        Me.Option15Combo.Name = "Option15Combo"
        Me.Option15Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option15Combo.TabIndex = 132
        Me.Option15Combo.Text = "Cualquiera"
        '
        'Option14Combo
        '
        Me.Option14Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option14Combo.FormattingEnabled = True
        Me.Option14Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option14Combo.Location = New System.Drawing.Point(251, 420)
        Me.Option14Combo.Name = "Option14Combo"
        Me.Option14Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option14Combo.TabIndex = 131
        Me.Option14Combo.Text = "Cualquiera"
        '
        'Option13Combo
        '
        Me.Option13Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option13Combo.FormattingEnabled = True
        Me.Option13Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option13Combo.Location = New System.Drawing.Point(251, 393)
        Me.Option13Combo.Name = "Option13Combo"
        Me.Option13Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option13Combo.TabIndex = 130
        Me.Option13Combo.Text = "Cualquiera"
        '
        'Option12Combo
        '
        Me.Option12Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option12Combo.FormattingEnabled = True
        Me.Option12Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option12Combo.Location = New System.Drawing.Point(251, 366)
        Me.Option12Combo.Name = "Option12Combo"
        Me.Option12Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option12Combo.TabIndex = 129
        Me.Option12Combo.Text = "Cualquiera"
        '
        'Option11Combo
        '
        Me.Option11Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option11Combo.FormattingEnabled = True
        Me.Option11Combo.Items.AddRange(New Object() {"Cualquiera", "UART0", "UART1", "TTL_0", "TTL_1"})
        Me.Option11Combo.Location = New System.Drawing.Point(251, 339)
        Me.Option11Combo.Name = "Option11Combo"
        Me.Option11Combo.Size = New System.Drawing.Size(66, 20)
        Me.Option11Combo.TabIndex = 128
        Me.Option11Combo.Text = "Cualquiera"
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.Location = New System.Drawing.Point(252, 16)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(196, 16)
        Me.CheckBox16.TabIndex = 133
        Me.CheckBox16.Text = "Usar Sistema de Diferenciacion por Lector"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(782, 11)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 134
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(633, 14)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(143, 18)
        Me.TextBox5.TabIndex = 135
        Me.TextBox5.Visible = False
        '
        'ImportOption15
        '
        Me.ImportOption15.AutoSize = True
        Me.ImportOption15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption15.Location = New System.Drawing.Point(898, 449)
        Me.ImportOption15.Name = "ImportOption15"
        Me.ImportOption15.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption15.TabIndex = 150
        Me.ImportOption15.Text = "Imprimir Ticket"
        Me.ImportOption15.UseVisualStyleBackColor = True
        Me.ImportOption15.Visible = False
        '
        'ImportOption14
        '
        Me.ImportOption14.AutoSize = True
        Me.ImportOption14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption14.Location = New System.Drawing.Point(898, 422)
        Me.ImportOption14.Name = "ImportOption14"
        Me.ImportOption14.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption14.TabIndex = 149
        Me.ImportOption14.Text = "Imprimir Ticket"
        Me.ImportOption14.UseVisualStyleBackColor = True
        Me.ImportOption14.Visible = False
        '
        'ImportOption13
        '
        Me.ImportOption13.AutoSize = True
        Me.ImportOption13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption13.Location = New System.Drawing.Point(898, 395)
        Me.ImportOption13.Name = "ImportOption13"
        Me.ImportOption13.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption13.TabIndex = 148
        Me.ImportOption13.Text = "Imprimir Ticket"
        Me.ImportOption13.UseVisualStyleBackColor = True
        Me.ImportOption13.Visible = False
        '
        'ImportOption12
        '
        Me.ImportOption12.AutoSize = True
        Me.ImportOption12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption12.Location = New System.Drawing.Point(898, 368)
        Me.ImportOption12.Name = "ImportOption12"
        Me.ImportOption12.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption12.TabIndex = 147
        Me.ImportOption12.Text = "Imprimir Ticket"
        Me.ImportOption12.UseVisualStyleBackColor = True
        Me.ImportOption12.Visible = False
        '
        'ImportOption11
        '
        Me.ImportOption11.AutoSize = True
        Me.ImportOption11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption11.Location = New System.Drawing.Point(898, 341)
        Me.ImportOption11.Name = "ImportOption11"
        Me.ImportOption11.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption11.TabIndex = 146
        Me.ImportOption11.Text = "Imprimir Ticket"
        Me.ImportOption11.UseVisualStyleBackColor = True
        Me.ImportOption11.Visible = False
        '
        'ImportOption10
        '
        Me.ImportOption10.AutoSize = True
        Me.ImportOption10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption10.Location = New System.Drawing.Point(898, 314)
        Me.ImportOption10.Name = "ImportOption10"
        Me.ImportOption10.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption10.TabIndex = 145
        Me.ImportOption10.Text = "Imprimir Ticket"
        Me.ImportOption10.UseVisualStyleBackColor = True
        Me.ImportOption10.Visible = False
        '
        'ImportOption9
        '
        Me.ImportOption9.AutoSize = True
        Me.ImportOption9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption9.Location = New System.Drawing.Point(898, 287)
        Me.ImportOption9.Name = "ImportOption9"
        Me.ImportOption9.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption9.TabIndex = 144
        Me.ImportOption9.Text = "Imprimir Ticket"
        Me.ImportOption9.UseVisualStyleBackColor = True
        Me.ImportOption9.Visible = False
        '
        'ImportOption8
        '
        Me.ImportOption8.AutoSize = True
        Me.ImportOption8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption8.Location = New System.Drawing.Point(898, 260)
        Me.ImportOption8.Name = "ImportOption8"
        Me.ImportOption8.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption8.TabIndex = 143
        Me.ImportOption8.Text = "Imprimir Ticket"
        Me.ImportOption8.UseVisualStyleBackColor = True
        Me.ImportOption8.Visible = False
        '
        'ImportOption7
        '
        Me.ImportOption7.AutoSize = True
        Me.ImportOption7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption7.Location = New System.Drawing.Point(898, 233)
        Me.ImportOption7.Name = "ImportOption7"
        Me.ImportOption7.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption7.TabIndex = 142
        Me.ImportOption7.Text = "Imprimir Ticket"
        Me.ImportOption7.UseVisualStyleBackColor = True
        Me.ImportOption7.Visible = False
        '
        'ImportOption6
        '
        Me.ImportOption6.AutoSize = True
        Me.ImportOption6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption6.Location = New System.Drawing.Point(898, 206)
        Me.ImportOption6.Name = "ImportOption6"
        Me.ImportOption6.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption6.TabIndex = 141
        Me.ImportOption6.Text = "Imprimir Ticket"
        Me.ImportOption6.UseVisualStyleBackColor = True
        Me.ImportOption6.Visible = False
        '
        'ImportOption5
        '
        Me.ImportOption5.AutoSize = True
        Me.ImportOption5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption5.Location = New System.Drawing.Point(898, 179)
        Me.ImportOption5.Name = "ImportOption5"
        Me.ImportOption5.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption5.TabIndex = 140
        Me.ImportOption5.Text = "Imprimir Ticket"
        Me.ImportOption5.UseVisualStyleBackColor = True
        Me.ImportOption5.Visible = False
        '
        'ImportOption4
        '
        Me.ImportOption4.AutoSize = True
        Me.ImportOption4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption4.Location = New System.Drawing.Point(898, 152)
        Me.ImportOption4.Name = "ImportOption4"
        Me.ImportOption4.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption4.TabIndex = 139
        Me.ImportOption4.Text = "Imprimir Ticket"
        Me.ImportOption4.UseVisualStyleBackColor = True
        Me.ImportOption4.Visible = False
        '
        'ImportOption3
        '
        Me.ImportOption3.AutoSize = True
        Me.ImportOption3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption3.Location = New System.Drawing.Point(898, 125)
        Me.ImportOption3.Name = "ImportOption3"
        Me.ImportOption3.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption3.TabIndex = 138
        Me.ImportOption3.Text = "Imprimir Ticket"
        Me.ImportOption3.UseVisualStyleBackColor = True
        Me.ImportOption3.Visible = False
        '
        'ImportOption1
        '
        Me.ImportOption1.AutoSize = True
        Me.ImportOption1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption1.Location = New System.Drawing.Point(898, 72)
        Me.ImportOption1.Name = "ImportOption1"
        Me.ImportOption1.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption1.TabIndex = 137
        Me.ImportOption1.Text = "Imprimir Ticket"
        Me.ImportOption1.UseVisualStyleBackColor = True
        '
        'ImportOption2
        '
        Me.ImportOption2.AutoSize = True
        Me.ImportOption2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOption2.Location = New System.Drawing.Point(898, 97)
        Me.ImportOption2.Name = "ImportOption2"
        Me.ImportOption2.Size = New System.Drawing.Size(85, 16)
        Me.ImportOption2.TabIndex = 136
        Me.ImportOption2.Text = "Imprimir Ticket"
        Me.ImportOption2.UseVisualStyleBackColor = True
        Me.ImportOption2.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Location = New System.Drawing.Point(917, 88)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(79, 12)
        Me.Label24.TabIndex = 151
        Me.Label24.Text = "Solo en Terminal 1"
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox17.Location = New System.Drawing.Point(981, 72)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(70, 16)
        Me.CheckBox17.TabIndex = 152
        Me.CheckBox17.Text = "1 Ticket dia"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'ParamInput15
        '
        Me.ParamInput15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput15.Location = New System.Drawing.Point(839, 448)
        Me.ParamInput15.Name = "ParamInput15"
        Me.ParamInput15.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput15.TabIndex = 168
        '
        'ParamInput14
        '
        Me.ParamInput14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput14.Location = New System.Drawing.Point(839, 421)
        Me.ParamInput14.Name = "ParamInput14"
        Me.ParamInput14.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput14.TabIndex = 167
        '
        'ParamInput13
        '
        Me.ParamInput13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput13.Location = New System.Drawing.Point(839, 394)
        Me.ParamInput13.Name = "ParamInput13"
        Me.ParamInput13.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput13.TabIndex = 166
        '
        'ParamInput12
        '
        Me.ParamInput12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput12.Location = New System.Drawing.Point(839, 367)
        Me.ParamInput12.Name = "ParamInput12"
        Me.ParamInput12.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput12.TabIndex = 165
        '
        'ParamInput11
        '
        Me.ParamInput11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput11.Location = New System.Drawing.Point(839, 340)
        Me.ParamInput11.Name = "ParamInput11"
        Me.ParamInput11.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput11.TabIndex = 164
        '
        'ParamInput10
        '
        Me.ParamInput10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput10.Location = New System.Drawing.Point(839, 313)
        Me.ParamInput10.Name = "ParamInput10"
        Me.ParamInput10.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput10.TabIndex = 163
        '
        'ParamInput9
        '
        Me.ParamInput9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput9.Location = New System.Drawing.Point(839, 286)
        Me.ParamInput9.Name = "ParamInput9"
        Me.ParamInput9.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput9.TabIndex = 162
        '
        'ParamInput8
        '
        Me.ParamInput8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput8.Location = New System.Drawing.Point(839, 259)
        Me.ParamInput8.Name = "ParamInput8"
        Me.ParamInput8.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput8.TabIndex = 161
        '
        'ParamInput7
        '
        Me.ParamInput7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput7.Location = New System.Drawing.Point(839, 232)
        Me.ParamInput7.Name = "ParamInput7"
        Me.ParamInput7.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput7.TabIndex = 160
        '
        'ParamInput6
        '
        Me.ParamInput6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput6.Location = New System.Drawing.Point(839, 205)
        Me.ParamInput6.Name = "ParamInput6"
        Me.ParamInput6.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput6.TabIndex = 159
        '
        'ParamInput5
        '
        Me.ParamInput5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput5.Location = New System.Drawing.Point(839, 178)
        Me.ParamInput5.Name = "ParamInput5"
        Me.ParamInput5.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput5.TabIndex = 158
        '
        'ParamInput4
        '
        Me.ParamInput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput4.Location = New System.Drawing.Point(839, 151)
        Me.ParamInput4.Name = "ParamInput4"
        Me.ParamInput4.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput4.TabIndex = 157
        '
        'ParamInput3
        '
        Me.ParamInput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput3.Location = New System.Drawing.Point(839, 124)
        Me.ParamInput3.Name = "ParamInput3"
        Me.ParamInput3.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput3.TabIndex = 156
        '
        'ParamInput2
        '
        Me.ParamInput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput2.Location = New System.Drawing.Point(839, 97)
        Me.ParamInput2.Name = "ParamInput2"
        Me.ParamInput2.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput2.TabIndex = 155
        '
        'ParamInput1
        '
        Me.ParamInput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParamInput1.Location = New System.Drawing.Point(839, 70)
        Me.ParamInput1.Name = "ParamInput1"
        Me.ParamInput1.Size = New System.Drawing.Size(44, 18)
        Me.ParamInput1.TabIndex = 154
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(833, 46)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 12)
        Me.Label25.TabIndex = 153
        Me.Label25.Text = "Id Terminal Web Link"
        '
        'parametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1076, 534)
        Me.Controls.Add(Me.ParamInput15)
        Me.Controls.Add(Me.ParamInput14)
        Me.Controls.Add(Me.ParamInput13)
        Me.Controls.Add(Me.ParamInput12)
        Me.Controls.Add(Me.ParamInput11)
        Me.Controls.Add(Me.ParamInput10)
        Me.Controls.Add(Me.ParamInput9)
        Me.Controls.Add(Me.ParamInput8)
        Me.Controls.Add(Me.ParamInput7)
        Me.Controls.Add(Me.ParamInput6)
        Me.Controls.Add(Me.ParamInput5)
        Me.Controls.Add(Me.ParamInput4)
        Me.Controls.Add(Me.ParamInput3)
        Me.Controls.Add(Me.ParamInput2)
        Me.Controls.Add(Me.ParamInput1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.CheckBox17)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.ImportOption15)
        Me.Controls.Add(Me.ImportOption14)
        Me.Controls.Add(Me.ImportOption13)
        Me.Controls.Add(Me.ImportOption12)
        Me.Controls.Add(Me.ImportOption11)
        Me.Controls.Add(Me.ImportOption10)
        Me.Controls.Add(Me.ImportOption9)
        Me.Controls.Add(Me.ImportOption8)
        Me.Controls.Add(Me.ImportOption7)
        Me.Controls.Add(Me.ImportOption6)
        Me.Controls.Add(Me.ImportOption5)
        Me.Controls.Add(Me.ImportOption4)
        Me.Controls.Add(Me.ImportOption3)
        Me.Controls.Add(Me.ImportOption1)
        Me.Controls.Add(Me.ImportOption2)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.CheckBox16)
        Me.Controls.Add(Me.Option15Combo)
        Me.Controls.Add(Me.Option14Combo)
        Me.Controls.Add(Me.Option13Combo)
        Me.Controls.Add(Me.Option12Combo)
        Me.Controls.Add(Me.Option11Combo)
        Me.Controls.Add(Me.Option10Combo)
        Me.Controls.Add(Me.Option9Combo)
        Me.Controls.Add(Me.Option8Combo)
        Me.Controls.Add(Me.Option7Combo)
        Me.Controls.Add(Me.Option6Combo)
        Me.Controls.Add(Me.Option5Combo)
        Me.Controls.Add(Me.Option4Combo)
        Me.Controls.Add(Me.Option3Combo)
        Me.Controls.Add(Me.Option2Combo)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Option1Combo)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Group15Label)
        Me.Controls.Add(Me.Group14Label)
        Me.Controls.Add(Me.Group13Label)
        Me.Controls.Add(Me.Group12Label)
        Me.Controls.Add(Me.Group11Label)
        Me.Controls.Add(Me.Group10Label)
        Me.Controls.Add(Me.Group9Label)
        Me.Controls.Add(Me.Group8Label)
        Me.Controls.Add(Me.Group7Label)
        Me.Controls.Add(Me.Group6Label)
        Me.Controls.Add(Me.Group5Label)
        Me.Controls.Add(Me.Group4Label)
        Me.Controls.Add(Me.Group3Label)
        Me.Controls.Add(Me.Group2Label)
        Me.Controls.Add(Me.Group1Label)
        Me.Controls.Add(Me.CheckBox15)
        Me.Controls.Add(Me.CheckBox14)
        Me.Controls.Add(Me.CheckBox13)
        Me.Controls.Add(Me.CheckBox12)
        Me.Controls.Add(Me.CheckBox11)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.ItemComboBox15)
        Me.Controls.Add(Me.RlComboBox15)
        Me.Controls.Add(Me.DtComboBox15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.ItemComboBox14)
        Me.Controls.Add(Me.ItemComboBox13)
        Me.Controls.Add(Me.ItemComboBox12)
        Me.Controls.Add(Me.ItemComboBox11)
        Me.Controls.Add(Me.RlComboBox14)
        Me.Controls.Add(Me.RlComboBox13)
        Me.Controls.Add(Me.RlComboBox12)
        Me.Controls.Add(Me.RlComboBox11)
        Me.Controls.Add(Me.DtComboBox14)
        Me.Controls.Add(Me.DtComboBox13)
        Me.Controls.Add(Me.DtComboBox12)
        Me.Controls.Add(Me.DtComboBox11)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.ItemComboBox10)
        Me.Controls.Add(Me.RlComboBox10)
        Me.Controls.Add(Me.DtComboBox10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.ItemComboBox9)
        Me.Controls.Add(Me.ItemComboBox8)
        Me.Controls.Add(Me.ItemComboBox7)
        Me.Controls.Add(Me.ItemComboBox6)
        Me.Controls.Add(Me.RlComboBox9)
        Me.Controls.Add(Me.RlComboBox8)
        Me.Controls.Add(Me.RlComboBox7)
        Me.Controls.Add(Me.RlComboBox6)
        Me.Controls.Add(Me.DtComboBox9)
        Me.Controls.Add(Me.DtComboBox8)
        Me.Controls.Add(Me.DtComboBox7)
        Me.Controls.Add(Me.DtComboBox6)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox52)
        Me.Controls.Add(Me.ItemComboBox5)
        Me.Controls.Add(Me.RlComboBox5)
        Me.Controls.Add(Me.DtComboBox5)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.ComboBox12)
        Me.Controls.Add(Me.ComboBox11)
        Me.Controls.Add(Me.ComboBox10)
        Me.Controls.Add(Me.ComboBox9)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBox8)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.DtComboBox4)
        Me.Controls.Add(Me.DtComboBox3)
        Me.Controls.Add(Me.DtComboBox2)
        Me.Controls.Add(Me.DtComboBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "parametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Parametros "
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
