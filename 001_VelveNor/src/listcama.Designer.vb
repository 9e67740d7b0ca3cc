<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class listcama
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(listcama))
        Me.modi = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.guar = New System.Windows.Forms.Button
        Me.DataGrid1 = New System.Windows.Forms.DataGridView
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.email = New System.Windows.Forms.TextBox
        Me.falta = New System.Windows.Forms.TextBox
        Me.telefono = New System.Windows.Forms.TextBox
        Me.apellidos = New System.Windows.Forms.TextBox
        Me.nombre = New System.Windows.Forms.TextBox
        Me.ncod = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ntarjeta = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.pw2 = New System.Windows.Forms.TextBox
        Me.pw1 = New System.Windows.Forms.TextBox
        Me.usuario = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.nom2 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.v_Vend = New System.Windows.Forms.CheckBox
        Me.v_conf = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.v_ct = New System.Windows.Forms.CheckBox
        Me.v_lt = New System.Windows.Forms.CheckBox
        Me.v_va = New System.Windows.Forms.CheckBox
        Me.v_rc = New System.Windows.Forms.CheckBox
        Me.v_os = New System.Windows.Forms.CheckBox
        Me.v_fa = New System.Windows.Forms.CheckBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.v_cat = New System.Windows.Forms.CheckBox
        Me.v_hc = New System.Windows.Forms.CheckBox
        Me.v_la = New System.Windows.Forms.CheckBox
        Me.v_li = New System.Windows.Forms.CheckBox
        Me.v_lf = New System.Windows.Forms.CheckBox
        Me.v_ds = New System.Windows.Forms.CheckBox
        Me.v_u = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.imagenred = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.imagenred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'modi
        '
        Me.modi.Location = New System.Drawing.Point(722, 500)
        Me.modi.Name = "modi"
        Me.modi.Size = New System.Drawing.Size(100, 29)
        Me.modi.TabIndex = 71
        Me.modi.Text = "Modificar"
        Me.modi.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(277, 467)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(99, 29)
        Me.Button1.TabIndex = 70
        Me.Button1.Text = "Cancelar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'guar
        '
        Me.guar.BackColor = System.Drawing.Color.Gainsboro
        Me.guar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.guar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.guar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.guar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.guar.Location = New System.Drawing.Point(13, 467)
        Me.guar.Name = "guar"
        Me.guar.Size = New System.Drawing.Size(100, 29)
        Me.guar.TabIndex = 69
        Me.guar.Text = "Guardar"
        Me.guar.UseVisualStyleBackColor = False
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.AllowUserToDeleteRows = False
        Me.DataGrid1.AllowUserToOrderColumns = True
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGrid1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGrid1.Location = New System.Drawing.Point(472, 476)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(557, 209)
        Me.DataGrid1.TabIndex = 68
        Me.DataGrid1.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(17, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "Email"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(17, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Fecha Alta"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(17, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Telefono"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(18, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Apellidos"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(17, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Nombre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(17, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "Codigo"
        '
        'email
        '
        Me.email.Location = New System.Drawing.Point(108, 133)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(217, 20)
        Me.email.TabIndex = 60
        '
        'falta
        '
        Me.falta.Enabled = False
        Me.falta.Location = New System.Drawing.Point(108, 106)
        Me.falta.Name = "falta"
        Me.falta.Size = New System.Drawing.Size(95, 20)
        Me.falta.TabIndex = 59
        '
        'telefono
        '
        Me.telefono.Location = New System.Drawing.Point(108, 81)
        Me.telefono.Name = "telefono"
        Me.telefono.Size = New System.Drawing.Size(95, 20)
        Me.telefono.TabIndex = 58
        '
        'apellidos
        '
        Me.apellidos.Location = New System.Drawing.Point(108, 56)
        Me.apellidos.Name = "apellidos"
        Me.apellidos.Size = New System.Drawing.Size(217, 20)
        Me.apellidos.TabIndex = 57
        '
        'nombre
        '
        Me.nombre.Location = New System.Drawing.Point(108, 31)
        Me.nombre.Name = "nombre"
        Me.nombre.Size = New System.Drawing.Size(217, 20)
        Me.nombre.TabIndex = 56
        '
        'ncod
        '
        Me.ncod.Enabled = False
        Me.ncod.Location = New System.Drawing.Point(108, 7)
        Me.ncod.Name = "ncod"
        Me.ncod.Size = New System.Drawing.Size(95, 20)
        Me.ncod.TabIndex = 55
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(13, 426)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(188, 29)
        Me.Button3.TabIndex = 75
        Me.Button3.Text = "Seleccionar Fotografia"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.PictureBox10)
        Me.GroupBox1.Controls.Add(Me.PictureBox9)
        Me.GroupBox1.Controls.Add(Me.PictureBox8)
        Me.GroupBox1.Controls.Add(Me.PictureBox7)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.ntarjeta)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.pw2)
        Me.GroupBox1.Controls.Add(Me.pw1)
        Me.GroupBox1.Controls.Add(Me.usuario)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(12, 160)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 132)
        Me.GroupBox1.TabIndex = 74
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Identificacion"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(237, 94)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox10.TabIndex = 73
        Me.PictureBox10.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(237, 69)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox9.TabIndex = 72
        Me.PictureBox9.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(237, 42)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox8.TabIndex = 71
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(237, 16)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox7.TabIndex = 70
        Me.PictureBox7.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 101)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 67
        Me.Label12.Text = "Nº Tarjeta"
        '
        'ntarjeta
        '
        Me.ntarjeta.Location = New System.Drawing.Point(77, 98)
        Me.ntarjeta.Name = "ntarjeta"
        Me.ntarjeta.Size = New System.Drawing.Size(154, 20)
        Me.ntarjeta.TabIndex = 66
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 50
        Me.Label9.Text = "Repetir Password"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Password"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Usuario"
        '
        'pw2
        '
        Me.pw2.Location = New System.Drawing.Point(118, 72)
        Me.pw2.Name = "pw2"
        Me.pw2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pw2.Size = New System.Drawing.Size(113, 20)
        Me.pw2.TabIndex = 47
        '
        'pw1
        '
        Me.pw1.Location = New System.Drawing.Point(118, 46)
        Me.pw1.Name = "pw1"
        Me.pw1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pw1.Size = New System.Drawing.Size(113, 20)
        Me.pw1.TabIndex = 46
        '
        'usuario
        '
        Me.usuario.Location = New System.Drawing.Point(118, 20)
        Me.usuario.Name = "usuario"
        Me.usuario.Size = New System.Drawing.Size(113, 20)
        Me.usuario.TabIndex = 45
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(252, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 79
        Me.Label10.Text = "Ruta Imagen:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(333, 113)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 78
        Me.Label11.Text = "---"
        '
        'nom2
        '
        Me.nom2.AutoSize = True
        Me.nom2.Location = New System.Drawing.Point(34, 499)
        Me.nom2.Name = "nom2"
        Me.nom2.Size = New System.Drawing.Size(16, 13)
        Me.nom2.TabIndex = 81
        Me.nom2.Text = "---"
        Me.nom2.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.v_Vend)
        Me.GroupBox3.Controls.Add(Me.v_conf)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(381, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(236, 94)
        Me.GroupBox3.TabIndex = 83
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Opciones generales"
        '
        'v_Vend
        '
        Me.v_Vend.AutoSize = True
        Me.v_Vend.BackColor = System.Drawing.Color.Transparent
        Me.v_Vend.Checked = True
        Me.v_Vend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.v_Vend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.v_Vend.ForeColor = System.Drawing.Color.Black
        Me.v_Vend.Location = New System.Drawing.Point(6, 67)
        Me.v_Vend.Name = "v_Vend"
        Me.v_Vend.Size = New System.Drawing.Size(152, 17)
        Me.v_Vend.TabIndex = 39
        Me.v_Vend.Text = "Vendedores ( Login users )"
        Me.v_Vend.UseVisualStyleBackColor = False
        '
        'v_conf
        '
        Me.v_conf.AutoSize = True
        Me.v_conf.BackColor = System.Drawing.Color.Transparent
        Me.v_conf.Checked = True
        Me.v_conf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.v_conf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.v_conf.ForeColor = System.Drawing.Color.Black
        Me.v_conf.Location = New System.Drawing.Point(6, 45)
        Me.v_conf.Name = "v_conf"
        Me.v_conf.Size = New System.Drawing.Size(91, 17)
        Me.v_conf.TabIndex = 38
        Me.v_conf.Text = "Configuracion"
        Me.v_conf.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(6, 22)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox1.TabIndex = 37
        Me.CheckBox1.Text = "Activo"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(257, 438)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox2.TabIndex = 85
        Me.CheckBox2.Text = "Es Encargado"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.v_ct)
        Me.GroupBox8.Controls.Add(Me.v_lt)
        Me.GroupBox8.Controls.Add(Me.v_va)
        Me.GroupBox8.Controls.Add(Me.v_rc)
        Me.GroupBox8.Controls.Add(Me.v_os)
        Me.GroupBox8.Controls.Add(Me.v_fa)
        Me.GroupBox8.Location = New System.Drawing.Point(381, 301)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(236, 169)
        Me.GroupBox8.TabIndex = 87
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Opciones gestion deportiva"
        Me.GroupBox8.Visible = False
        '
        'v_ct
        '
        Me.v_ct.AutoSize = True
        Me.v_ct.Location = New System.Drawing.Point(6, 137)
        Me.v_ct.Name = "v_ct"
        Me.v_ct.Size = New System.Drawing.Size(115, 17)
        Me.v_ct.TabIndex = 5
        Me.v_ct.Text = "Configuracion TPV"
        Me.v_ct.UseVisualStyleBackColor = True
        '
        'v_lt
        '
        Me.v_lt.AutoSize = True
        Me.v_lt.Location = New System.Drawing.Point(6, 114)
        Me.v_lt.Name = "v_lt"
        Me.v_lt.Size = New System.Drawing.Size(103, 17)
        Me.v_lt.TabIndex = 4
        Me.v_lt.Text = "Locales / TPV´s"
        Me.v_lt.UseVisualStyleBackColor = True
        '
        'v_va
        '
        Me.v_va.AutoSize = True
        Me.v_va.Location = New System.Drawing.Point(6, 91)
        Me.v_va.Name = "v_va"
        Me.v_va.Size = New System.Drawing.Size(109, 17)
        Me.v_va.TabIndex = 3
        Me.v_va.Text = "Ventas / Arqueos"
        Me.v_va.UseVisualStyleBackColor = True
        '
        'v_rc
        '
        Me.v_rc.AutoSize = True
        Me.v_rc.Location = New System.Drawing.Point(6, 68)
        Me.v_rc.Name = "v_rc"
        Me.v_rc.Size = New System.Drawing.Size(114, 17)
        Me.v_rc.TabIndex = 2
        Me.v_rc.Text = "Reservas / Cursos"
        Me.v_rc.UseVisualStyleBackColor = True
        '
        'v_os
        '
        Me.v_os.AutoSize = True
        Me.v_os.Location = New System.Drawing.Point(6, 45)
        Me.v_os.Name = "v_os"
        Me.v_os.Size = New System.Drawing.Size(99, 17)
        Me.v_os.TabIndex = 1
        Me.v_os.Text = "Ofertas / Stock"
        Me.v_os.UseVisualStyleBackColor = True
        '
        'v_fa
        '
        Me.v_fa.AutoSize = True
        Me.v_fa.Location = New System.Drawing.Point(6, 22)
        Me.v_fa.Name = "v_fa"
        Me.v_fa.Size = New System.Drawing.Size(114, 17)
        Me.v_fa.TabIndex = 0
        Me.v_fa.Text = "Familias / Articulos"
        Me.v_fa.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.v_cat)
        Me.GroupBox9.Controls.Add(Me.v_hc)
        Me.GroupBox9.Controls.Add(Me.v_la)
        Me.GroupBox9.Controls.Add(Me.v_li)
        Me.GroupBox9.Controls.Add(Me.v_lf)
        Me.GroupBox9.Controls.Add(Me.v_ds)
        Me.GroupBox9.Controls.Add(Me.v_u)
        Me.GroupBox9.Location = New System.Drawing.Point(381, 109)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(236, 186)
        Me.GroupBox9.TabIndex = 86
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Opciones gestion de presencia y acceso"
        '
        'v_cat
        '
        Me.v_cat.AutoSize = True
        Me.v_cat.Location = New System.Drawing.Point(6, 159)
        Me.v_cat.Name = "v_cat"
        Me.v_cat.Size = New System.Drawing.Size(161, 17)
        Me.v_cat.TabIndex = 6
        Me.v_cat.Text = "Codigos de Acceso temporal"
        Me.v_cat.UseVisualStyleBackColor = True
        '
        'v_hc
        '
        Me.v_hc.AutoSize = True
        Me.v_hc.Location = New System.Drawing.Point(6, 137)
        Me.v_hc.Name = "v_hc"
        Me.v_hc.Size = New System.Drawing.Size(131, 17)
        Me.v_hc.TabIndex = 5
        Me.v_hc.Text = "Horarios / Calendarios"
        Me.v_hc.UseVisualStyleBackColor = True
        '
        'v_la
        '
        Me.v_la.AutoSize = True
        Me.v_la.Location = New System.Drawing.Point(6, 114)
        Me.v_la.Name = "v_la"
        Me.v_la.Size = New System.Drawing.Size(124, 17)
        Me.v_la.TabIndex = 4
        Me.v_la.Text = "Listados de Accesos"
        Me.v_la.UseVisualStyleBackColor = True
        '
        'v_li
        '
        Me.v_li.AutoSize = True
        Me.v_li.Location = New System.Drawing.Point(6, 91)
        Me.v_li.Name = "v_li"
        Me.v_li.Size = New System.Drawing.Size(137, 17)
        Me.v_li.TabIndex = 3
        Me.v_li.Text = "Listados de Incidencias"
        Me.v_li.UseVisualStyleBackColor = True
        '
        'v_lf
        '
        Me.v_lf.AutoSize = True
        Me.v_lf.Location = New System.Drawing.Point(6, 68)
        Me.v_lf.Name = "v_lf"
        Me.v_lf.Size = New System.Drawing.Size(122, 17)
        Me.v_lf.TabIndex = 2
        Me.v_lf.Text = "Listados de Fichajes"
        Me.v_lf.UseVisualStyleBackColor = True
        '
        'v_ds
        '
        Me.v_ds.AutoSize = True
        Me.v_ds.Location = New System.Drawing.Point(6, 45)
        Me.v_ds.Name = "v_ds"
        Me.v_ds.Size = New System.Drawing.Size(157, 17)
        Me.v_ds.TabIndex = 1
        Me.v_ds.Text = "Departamentos / secciones"
        Me.v_ds.UseVisualStyleBackColor = True
        '
        'v_u
        '
        Me.v_u.AutoSize = True
        Me.v_u.Location = New System.Drawing.Point(6, 22)
        Me.v_u.Name = "v_u"
        Me.v_u.Size = New System.Drawing.Size(67, 17)
        Me.v_u.TabIndex = 0
        Me.v_u.Text = "Usuarios"
        Me.v_u.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'imagenred
        '
        Me.imagenred.BackColor = System.Drawing.Color.Transparent
        Me.imagenred.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imagenred.Location = New System.Drawing.Point(151, 347)
        Me.imagenred.Name = "imagenred"
        Me.imagenred.Size = New System.Drawing.Size(50, 50)
        Me.imagenred.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imagenred.TabIndex = 80
        Me.imagenred.TabStop = False
        Me.imagenred.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(332, 129)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox6.TabIndex = 72
        Me.PictureBox6.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(212, 77)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox4.TabIndex = 70
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(332, 56)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox3.TabIndex = 69
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(332, 31)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox2.TabIndex = 68
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(90, 347)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.TabIndex = 76
        Me.PictureBox1.TabStop = False
        '
        'listcama
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(639, 502)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.nom2)
        Me.Controls.Add(Me.imagenred)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.modi)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.guar)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.email)
        Me.Controls.Add(Me.falta)
        Me.Controls.Add(Me.telefono)
        Me.Controls.Add(Me.apellidos)
        Me.Controls.Add(Me.nombre)
        Me.Controls.Add(Me.ncod)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "listcama"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modificar Staff ( User Login )"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.imagenred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents modi As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents guar As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents falta As System.Windows.Forms.TextBox
    Friend WithEvents telefono As System.Windows.Forms.TextBox
    Friend WithEvents apellidos As System.Windows.Forms.TextBox
    Friend WithEvents nombre As System.Windows.Forms.TextBox
    Friend WithEvents ncod As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pw2 As System.Windows.Forms.TextBox
    Friend WithEvents pw1 As System.Windows.Forms.TextBox
    Friend WithEvents usuario As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ntarjeta As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents nom2 As System.Windows.Forms.Label
    Friend WithEvents imagenred As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents v_Vend As System.Windows.Forms.CheckBox
    Friend WithEvents v_conf As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents v_ct As System.Windows.Forms.CheckBox
    Friend WithEvents v_lt As System.Windows.Forms.CheckBox
    Friend WithEvents v_va As System.Windows.Forms.CheckBox
    Friend WithEvents v_rc As System.Windows.Forms.CheckBox
    Friend WithEvents v_os As System.Windows.Forms.CheckBox
    Friend WithEvents v_fa As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents v_cat As System.Windows.Forms.CheckBox
    Friend WithEvents v_hc As System.Windows.Forms.CheckBox
    Friend WithEvents v_la As System.Windows.Forms.CheckBox
    Friend WithEvents v_li As System.Windows.Forms.CheckBox
    Friend WithEvents v_lf As System.Windows.Forms.CheckBox
    Friend WithEvents v_ds As System.Windows.Forms.CheckBox
    Friend WithEvents v_u As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
