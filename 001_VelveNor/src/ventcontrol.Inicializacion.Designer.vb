Partial Class ventcontrol
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ventcontrol))
        Me.ghutr = New System.Windows.Forms.GroupBox()
        Me.blq5 = New System.Windows.Forms.Button()
        Me.ap5 = New System.Windows.Forms.Button()
        Me.blq4 = New System.Windows.Forms.Button()
        Me.ap4 = New System.Windows.Forms.Button()
        Me.blq3 = New System.Windows.Forms.Button()
        Me.ap3 = New System.Windows.Forms.Button()
        Me.blq2 = New System.Windows.Forms.Button()
        Me.ap2 = New System.Windows.Forms.Button()
        Me.blq1 = New System.Windows.Forms.Button()
        Me.ap1 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Codusu = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.group = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.np10 = New System.Windows.Forms.Label()
        Me.np9 = New System.Windows.Forms.Label()
        Me.np8 = New System.Windows.Forms.Label()
        Me.np7 = New System.Windows.Forms.Label()
        Me.np6 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.img10 = New System.Windows.Forms.PictureBox()
        Me.Puerta10s = New System.Windows.Forms.PictureBox()
        Me.Puerta10n = New System.Windows.Forms.PictureBox()
        Me.Puerta10c = New System.Windows.Forms.PictureBox()
        Me.Puerta10a = New System.Windows.Forms.PictureBox()
        Me.usu10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.img9 = New System.Windows.Forms.PictureBox()
        Me.img8 = New System.Windows.Forms.PictureBox()
        Me.img7 = New System.Windows.Forms.PictureBox()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.ListBox8 = New System.Windows.Forms.ListBox()
        Me.Puerta9s = New System.Windows.Forms.PictureBox()
        Me.Puerta9n = New System.Windows.Forms.PictureBox()
        Me.Puerta8s = New System.Windows.Forms.PictureBox()
        Me.Puerta9c = New System.Windows.Forms.PictureBox()
        Me.Puerta9a = New System.Windows.Forms.PictureBox()
        Me.Puerta7s = New System.Windows.Forms.PictureBox()
        Me.Puerta8n = New System.Windows.Forms.PictureBox()
        Me.usu9 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Puerta8c = New System.Windows.Forms.PictureBox()
        Me.Puerta7n = New System.Windows.Forms.PictureBox()
        Me.Puerta8a = New System.Windows.Forms.PictureBox()
        Me.Puerta7c = New System.Windows.Forms.PictureBox()
        Me.usu8 = New System.Windows.Forms.Label()
        Me.puerta6s = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Puerta7a = New System.Windows.Forms.PictureBox()
        Me.ListBox9 = New System.Windows.Forms.ListBox()
        Me.usu6 = New System.Windows.Forms.Label()
        Me.puerta6n = New System.Windows.Forms.PictureBox()
        Me.puerta6a = New System.Windows.Forms.PictureBox()
        Me.puerta6c = New System.Windows.Forms.PictureBox()
        Me.ListBox10 = New System.Windows.Forms.ListBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.usu7 = New System.Windows.Forms.Label()
        Me.img6 = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.blq10 = New System.Windows.Forms.Button()
        Me.ap10 = New System.Windows.Forms.Button()
        Me.blq9 = New System.Windows.Forms.Button()
        Me.ap9 = New System.Windows.Forms.Button()
        Me.blq8 = New System.Windows.Forms.Button()
        Me.ap8 = New System.Windows.Forms.Button()
        Me.blq7 = New System.Windows.Forms.Button()
        Me.ap7 = New System.Windows.Forms.Button()
        Me.blq6 = New System.Windows.Forms.Button()
        Me.ap6 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.np15 = New System.Windows.Forms.Label()
        Me.np14 = New System.Windows.Forms.Label()
        Me.np13 = New System.Windows.Forms.Label()
        Me.np12 = New System.Windows.Forms.Label()
        Me.np11 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.img15 = New System.Windows.Forms.PictureBox()
        Me.ListBox11 = New System.Windows.Forms.ListBox()
        Me.Puerta15s = New System.Windows.Forms.PictureBox()
        Me.Puerta15n = New System.Windows.Forms.PictureBox()
        Me.Puerta15c = New System.Windows.Forms.PictureBox()
        Me.Puerta15a = New System.Windows.Forms.PictureBox()
        Me.usu15 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.img14 = New System.Windows.Forms.PictureBox()
        Me.img13 = New System.Windows.Forms.PictureBox()
        Me.img12 = New System.Windows.Forms.PictureBox()
        Me.ListBox12 = New System.Windows.Forms.ListBox()
        Me.ListBox13 = New System.Windows.Forms.ListBox()
        Me.Puerta14s = New System.Windows.Forms.PictureBox()
        Me.Puerta14n = New System.Windows.Forms.PictureBox()
        Me.Puerta13s = New System.Windows.Forms.PictureBox()
        Me.Puerta14c = New System.Windows.Forms.PictureBox()
        Me.Puerta14a = New System.Windows.Forms.PictureBox()
        Me.Puerta12s = New System.Windows.Forms.PictureBox()
        Me.Puerta13n = New System.Windows.Forms.PictureBox()
        Me.usu14 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Puerta13c = New System.Windows.Forms.PictureBox()
        Me.Puerta12n = New System.Windows.Forms.PictureBox()
        Me.Puerta13a = New System.Windows.Forms.PictureBox()
        Me.Puerta12c = New System.Windows.Forms.PictureBox()
        Me.usu13 = New System.Windows.Forms.Label()
        Me.Puerta11s = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Puerta12a = New System.Windows.Forms.PictureBox()
        Me.ListBox14 = New System.Windows.Forms.ListBox()
        Me.usu11 = New System.Windows.Forms.Label()
        Me.Puerta11n = New System.Windows.Forms.PictureBox()
        Me.Puerta11a = New System.Windows.Forms.PictureBox()
        Me.Puerta11c = New System.Windows.Forms.PictureBox()
        Me.ListBox15 = New System.Windows.Forms.ListBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.usu12 = New System.Windows.Forms.Label()
        Me.img11 = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.blq15 = New System.Windows.Forms.Button()
        Me.ap15 = New System.Windows.Forms.Button()
        Me.blq14 = New System.Windows.Forms.Button()
        Me.ap14 = New System.Windows.Forms.Button()
        Me.blq13 = New System.Windows.Forms.Button()
        Me.ap13 = New System.Windows.Forms.Button()
        Me.blq12 = New System.Windows.Forms.Button()
        Me.ap12 = New System.Windows.Forms.Button()
        Me.blq11 = New System.Windows.Forms.Button()
        Me.ap11 = New System.Windows.Forms.Button()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.np5 = New System.Windows.Forms.Label()
        Me.np4 = New System.Windows.Forms.Label()
        Me.np3 = New System.Windows.Forms.Label()
        Me.np2 = New System.Windows.Forms.Label()
        Me.np1 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.img5 = New System.Windows.Forms.PictureBox()
        Me.Listbox5 = New System.Windows.Forms.ListBox()
        Me.puerta5s = New System.Windows.Forms.PictureBox()
        Me.puerta5n = New System.Windows.Forms.PictureBox()
        Me.puerta5c = New System.Windows.Forms.PictureBox()
        Me.puerta5a = New System.Windows.Forms.PictureBox()
        Me.usu5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.img4 = New System.Windows.Forms.PictureBox()
        Me.img3 = New System.Windows.Forms.PictureBox()
        Me.img2 = New System.Windows.Forms.PictureBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.puerta4s = New System.Windows.Forms.PictureBox()
        Me.puerta4n = New System.Windows.Forms.PictureBox()
        Me.puerta3s = New System.Windows.Forms.PictureBox()
        Me.puerta4c = New System.Windows.Forms.PictureBox()
        Me.puerta4a = New System.Windows.Forms.PictureBox()
        Me.puerta2s = New System.Windows.Forms.PictureBox()
        Me.puerta3n = New System.Windows.Forms.PictureBox()
        Me.usu4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.puerta3c = New System.Windows.Forms.PictureBox()
        Me.puerta2n = New System.Windows.Forms.PictureBox()
        Me.puerta3a = New System.Windows.Forms.PictureBox()
        Me.puerta2c = New System.Windows.Forms.PictureBox()
        Me.usu3 = New System.Windows.Forms.Label()
        Me.puerta1s = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.puerta2a = New System.Windows.Forms.PictureBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.usu1 = New System.Windows.Forms.Label()
        Me.puerta1n = New System.Windows.Forms.PictureBox()
        Me.puerta1a = New System.Windows.Forms.PictureBox()
        Me.puerta1c = New System.Windows.Forms.PictureBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.usu2 = New System.Windows.Forms.Label()
        Me.img1 = New System.Windows.Forms.PictureBox()
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer12 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer13 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer14 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer15 = New System.Windows.Forms.Timer(Me.components)
        Me.ghutr.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.group.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.img10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta10s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta10n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta10c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta10a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta9s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta9n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta8s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta9c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta9a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta7s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta8n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta8c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta7n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta8a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta7c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta6s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta7a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta6n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta6a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta6c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.img15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta15s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta15n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta15c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta15a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta14s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta14n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta13s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta14c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta14a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta12s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta13n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta13c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta12n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta13a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta12c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta11s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta12a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta11n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta11a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puerta11c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.panel1.SuspendLayout()
        CType(Me.img5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta5s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta5n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta5c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta5a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta4s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta4n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta3s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta4c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta4a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta2s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta3n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta3c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta2n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta3a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta2c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta1s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta2a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta1n, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta1a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.puerta1c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ghutr
        '
        Me.ghutr.Controls.Add(Me.blq5)
        Me.ghutr.Controls.Add(Me.ap5)
        Me.ghutr.Controls.Add(Me.blq4)
        Me.ghutr.Controls.Add(Me.ap4)
        Me.ghutr.Controls.Add(Me.blq3)
        Me.ghutr.Controls.Add(Me.ap3)
        Me.ghutr.Controls.Add(Me.blq2)
        Me.ghutr.Controls.Add(Me.ap2)
        Me.ghutr.Controls.Add(Me.blq1)
        Me.ghutr.Controls.Add(Me.ap1)
        Me.ghutr.ForeColor = System.Drawing.Color.Black
        Me.ghutr.Location = New System.Drawing.Point(2, 148)
        Me.ghutr.Name = "ghutr"
        Me.ghutr.Size = New System.Drawing.Size(998, 68)
        Me.ghutr.TabIndex = 169
        Me.ghutr.TabStop = False
        Me.ghutr.Text = "Controles Manuales de Puertas"
        Me.ghutr.Visible = False
        '
        'blq5
        '
        Me.blq5.ForeColor = System.Drawing.Color.Black
        Me.blq5.Location = New System.Drawing.Point(799, 44)
        Me.blq5.Name = "blq5"
        Me.blq5.Size = New System.Drawing.Size(195, 20)
        Me.blq5.TabIndex = 9
        Me.blq5.Text = "Bloquear Puerta"
        Me.blq5.UseVisualStyleBackColor = True
        '
        'ap5
        '
        Me.ap5.ForeColor = System.Drawing.Color.Black
        Me.ap5.Location = New System.Drawing.Point(799, 19)
        Me.ap5.Name = "ap5"
        Me.ap5.Size = New System.Drawing.Size(195, 25)
        Me.ap5.TabIndex = 8
        Me.ap5.Text = "Abrir Puerta"
        Me.ap5.UseVisualStyleBackColor = True
        '
        'blq4
        '
        Me.blq4.ForeColor = System.Drawing.Color.Black
        Me.blq4.Location = New System.Drawing.Point(601, 44)
        Me.blq4.Name = "blq4"
        Me.blq4.Size = New System.Drawing.Size(195, 20)
        Me.blq4.TabIndex = 7
        Me.blq4.Text = "Bloquear Puerta"
        Me.blq4.UseVisualStyleBackColor = True
        '
        'ap4
        '
        Me.ap4.ForeColor = System.Drawing.Color.Black
        Me.ap4.Location = New System.Drawing.Point(601, 19)
        Me.ap4.Name = "ap4"
        Me.ap4.Size = New System.Drawing.Size(195, 25)
        Me.ap4.TabIndex = 6
        Me.ap4.Text = "Abrir Puerta"
        Me.ap4.UseVisualStyleBackColor = True
        '
        'blq3
        '
        Me.blq3.ForeColor = System.Drawing.Color.Black
        Me.blq3.Location = New System.Drawing.Point(403, 44)
        Me.blq3.Name = "blq3"
        Me.blq3.Size = New System.Drawing.Size(195, 20)
        Me.blq3.TabIndex = 5
        Me.blq3.Text = "Bloquear Puerta"
        Me.blq3.UseVisualStyleBackColor = True
        '
        'ap3
        '
        Me.ap3.ForeColor = System.Drawing.Color.Black
        Me.ap3.Location = New System.Drawing.Point(403, 19)
        Me.ap3.Name = "ap3"
        Me.ap3.Size = New System.Drawing.Size(195, 25)
        Me.ap3.TabIndex = 4
        Me.ap3.Text = "Abrir Puerta"
        Me.ap3.UseVisualStyleBackColor = True
        '
        'blq2
        '
        Me.blq2.ForeColor = System.Drawing.Color.Black
        Me.blq2.Location = New System.Drawing.Point(204, 44)
        Me.blq2.Name = "blq2"
        Me.blq2.Size = New System.Drawing.Size(195, 20)
        Me.blq2.TabIndex = 3
        Me.blq2.Text = "Bloquear Puerta"
        Me.blq2.UseVisualStyleBackColor = True
        '
        'ap2
        '
        Me.ap2.ForeColor = System.Drawing.Color.Black
        Me.ap2.Location = New System.Drawing.Point(204, 19)
        Me.ap2.Name = "ap2"
        Me.ap2.Size = New System.Drawing.Size(195, 25)
        Me.ap2.TabIndex = 2
        Me.ap2.Text = "Abrir Puerta"
        Me.ap2.UseVisualStyleBackColor = True
        '
        'blq1
        '
        Me.blq1.ForeColor = System.Drawing.Color.Black
        Me.blq1.Location = New System.Drawing.Point(5, 44)
        Me.blq1.Name = "blq1"
        Me.blq1.Size = New System.Drawing.Size(195, 20)
        Me.blq1.TabIndex = 1
        Me.blq1.Text = "Bloquear Puerta"
        Me.blq1.UseVisualStyleBackColor = True
        '
        'ap1
        '
        Me.ap1.ForeColor = System.Drawing.Color.Black
        Me.ap1.Location = New System.Drawing.Point(5, 19)
        Me.ap1.Name = "ap1"
        Me.ap1.Size = New System.Drawing.Size(195, 25)
        Me.ap1.TabIndex = 0
        Me.ap1.Text = "Abrir Puerta"
        Me.ap1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.PictureBox3)
        Me.GroupBox3.Controls.Add(Me.PictureBox4)
        Me.GroupBox3.Controls.Add(Me.PictureBox6)
        Me.GroupBox3.Controls.Add(Me.PictureBox5)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(7, 668)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(659, 64)
        Me.GroupBox3.TabIndex = 209
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Estados"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(493, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 29)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Solo apertura Biometrica  (Max. Seguridad)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(338, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(136, 26)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Solo apertura Manual (Bloqueada)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(189, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Puerta actualmente abierta"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(26, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 26)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Apertura Biometrica y Manual (Normal)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(516, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 19)
        Me.PictureBox3.TabIndex = 32
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(47, 12)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(100, 19)
        Me.PictureBox4.TabIndex = 31
        Me.PictureBox4.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(205, 12)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(100, 19)
        Me.PictureBox6.TabIndex = 29
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(360, 10)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(100, 19)
        Me.PictureBox5.TabIndex = 30
        Me.PictureBox5.TabStop = False
        '
        'Button4
        '
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(733, 675)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(71, 57)
        Me.Button4.TabIndex = 222
        Me.Button4.Text = "Cerrar"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.Codusu)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(809, 668)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(206, 64)
        Me.GroupBox2.TabIndex = 221
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Controles"
        '
        'Button2
        '
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(99, 37)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(102, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Desbloquear Controles"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(16, 41)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Recordar"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Codusu
        '
        Me.Codusu.ForeColor = System.Drawing.Color.Black
        Me.Codusu.Location = New System.Drawing.Point(100, 13)
        Me.Codusu.Name = "Codusu"
        Me.Codusu.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Codusu.Size = New System.Drawing.Size(100, 20)
        Me.Codusu.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Codigo de Usuario:"
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer6
        '
        Me.Timer6.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'group
        '
        Me.group.BackColor = System.Drawing.Color.White
        Me.group.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.group.Controls.Add(Me.PictureBox1)
        Me.group.Controls.Add(Me.Button4)
        Me.group.Controls.Add(Me.Panel3)
        Me.group.Controls.Add(Me.Panel4)
        Me.group.Controls.Add(Me.panel1)
        Me.group.Controls.Add(Me.GroupBox2)
        Me.group.Controls.Add(Me.GroupBox3)
        Me.group.Location = New System.Drawing.Point(0, 0)
        Me.group.Name = "group"
        Me.group.Size = New System.Drawing.Size(1024, 742)
        Me.group.TabIndex = 231
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(677, 678)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 276
        Me.PictureBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.np10)
        Me.Panel3.Controls.Add(Me.np9)
        Me.Panel3.Controls.Add(Me.np8)
        Me.Panel3.Controls.Add(Me.np7)
        Me.Panel3.Controls.Add(Me.np6)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.Label40)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Controls.Add(Me.ListBox6)
        Me.Panel3.Controls.Add(Me.img10)
        Me.Panel3.Controls.Add(Me.Puerta10s)
        Me.Panel3.Controls.Add(Me.Puerta10n)
        Me.Panel3.Controls.Add(Me.Puerta10c)
        Me.Panel3.Controls.Add(Me.Puerta10a)
        Me.Panel3.Controls.Add(Me.usu10)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.img9)
        Me.Panel3.Controls.Add(Me.img8)
        Me.Panel3.Controls.Add(Me.img7)
        Me.Panel3.Controls.Add(Me.ListBox7)
        Me.Panel3.Controls.Add(Me.ListBox8)
        Me.Panel3.Controls.Add(Me.Puerta9s)
        Me.Panel3.Controls.Add(Me.Puerta9n)
        Me.Panel3.Controls.Add(Me.Puerta8s)
        Me.Panel3.Controls.Add(Me.Puerta9c)
        Me.Panel3.Controls.Add(Me.Puerta9a)
        Me.Panel3.Controls.Add(Me.Puerta7s)
        Me.Panel3.Controls.Add(Me.Puerta8n)
        Me.Panel3.Controls.Add(Me.usu9)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Puerta8c)
        Me.Panel3.Controls.Add(Me.Puerta7n)
        Me.Panel3.Controls.Add(Me.Puerta8a)
        Me.Panel3.Controls.Add(Me.Puerta7c)
        Me.Panel3.Controls.Add(Me.usu8)
        Me.Panel3.Controls.Add(Me.puerta6s)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Puerta7a)
        Me.Panel3.Controls.Add(Me.ListBox9)
        Me.Panel3.Controls.Add(Me.usu6)
        Me.Panel3.Controls.Add(Me.puerta6n)
        Me.Panel3.Controls.Add(Me.puerta6a)
        Me.Panel3.Controls.Add(Me.puerta6c)
        Me.Panel3.Controls.Add(Me.ListBox10)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.usu7)
        Me.Panel3.Controls.Add(Me.img6)
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Location = New System.Drawing.Point(7, 226)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1007, 220)
        Me.Panel3.TabIndex = 275
        '
        'np10
        '
        Me.np10.AutoSize = True
        Me.np10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np10.ForeColor = System.Drawing.Color.Black
        Me.np10.Location = New System.Drawing.Point(801, 24)
        Me.np10.Name = "np10"
        Me.np10.Size = New System.Drawing.Size(41, 13)
        Me.np10.TabIndex = 287
        Me.np10.Text = "P Nº10"
        '
        'np9
        '
        Me.np9.AutoSize = True
        Me.np9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np9.ForeColor = System.Drawing.Color.Black
        Me.np9.Location = New System.Drawing.Point(602, 24)
        Me.np9.Name = "np9"
        Me.np9.Size = New System.Drawing.Size(35, 13)
        Me.np9.TabIndex = 286
        Me.np9.Text = "P Nº9"
        '
        'np8
        '
        Me.np8.AutoSize = True
        Me.np8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np8.ForeColor = System.Drawing.Color.Black
        Me.np8.Location = New System.Drawing.Point(404, 24)
        Me.np8.Name = "np8"
        Me.np8.Size = New System.Drawing.Size(35, 13)
        Me.np8.TabIndex = 285
        Me.np8.Text = "P Nº8"
        '
        'np7
        '
        Me.np7.AutoSize = True
        Me.np7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np7.ForeColor = System.Drawing.Color.Black
        Me.np7.Location = New System.Drawing.Point(206, 24)
        Me.np7.Name = "np7"
        Me.np7.Size = New System.Drawing.Size(35, 13)
        Me.np7.TabIndex = 284
        Me.np7.Text = "P Nº7"
        '
        'np6
        '
        Me.np6.AutoSize = True
        Me.np6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np6.ForeColor = System.Drawing.Color.Black
        Me.np6.Location = New System.Drawing.Point(6, 24)
        Me.np6.Name = "np6"
        Me.np6.Size = New System.Drawing.Size(35, 13)
        Me.np6.TabIndex = 283
        Me.np6.Text = "P Nº6"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(799, 2)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(47, 13)
        Me.Label38.TabIndex = 282
        Me.Label38.Text = "P Nº10"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(600, 2)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(40, 13)
        Me.Label39.TabIndex = 281
        Me.Label39.Text = "P Nº9"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(402, 2)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(40, 13)
        Me.Label40.TabIndex = 280
        Me.Label40.Text = "P Nº8"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(204, 2)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(40, 13)
        Me.Label41.TabIndex = 279
        Me.Label41.Text = "P Nº7"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(4, 2)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(40, 13)
        Me.Label42.TabIndex = 278
        Me.Label42.Text = "P Nº6"
        '
        'ListBox6
        '
        Me.ListBox6.FormattingEnabled = True
        Me.ListBox6.Location = New System.Drawing.Point(7, 75)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(195, 43)
        Me.ListBox6.TabIndex = 269
        '
        'img10
        '
        Me.img10.BackColor = System.Drawing.Color.Transparent
        Me.img10.Location = New System.Drawing.Point(928, 3)
        Me.img10.Name = "img10"
        Me.img10.Size = New System.Drawing.Size(69, 66)
        Me.img10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img10.TabIndex = 271
        Me.img10.TabStop = False
        '
        'Puerta10s
        '
        Me.Puerta10s.BackColor = System.Drawing.Color.Transparent
        Me.Puerta10s.Image = CType(resources.GetObject("Puerta10s.Image"), System.Drawing.Image)
        Me.Puerta10s.Location = New System.Drawing.Point(841, 130)
        Me.Puerta10s.Name = "Puerta10s"
        Me.Puerta10s.Size = New System.Drawing.Size(100, 19)
        Me.Puerta10s.TabIndex = 267
        Me.Puerta10s.TabStop = False
        Me.Puerta10s.Visible = False
        '
        'Puerta10n
        '
        Me.Puerta10n.BackColor = System.Drawing.Color.Transparent
        Me.Puerta10n.Image = CType(resources.GetObject("Puerta10n.Image"), System.Drawing.Image)
        Me.Puerta10n.Location = New System.Drawing.Point(841, 130)
        Me.Puerta10n.Name = "Puerta10n"
        Me.Puerta10n.Size = New System.Drawing.Size(100, 19)
        Me.Puerta10n.TabIndex = 266
        Me.Puerta10n.TabStop = False
        Me.Puerta10n.Visible = False
        '
        'Puerta10c
        '
        Me.Puerta10c.BackColor = System.Drawing.Color.Transparent
        Me.Puerta10c.Image = CType(resources.GetObject("Puerta10c.Image"), System.Drawing.Image)
        Me.Puerta10c.Location = New System.Drawing.Point(841, 130)
        Me.Puerta10c.Name = "Puerta10c"
        Me.Puerta10c.Size = New System.Drawing.Size(100, 19)
        Me.Puerta10c.TabIndex = 265
        Me.Puerta10c.TabStop = False
        Me.Puerta10c.Visible = False
        '
        'Puerta10a
        '
        Me.Puerta10a.BackColor = System.Drawing.Color.Transparent
        Me.Puerta10a.Image = CType(resources.GetObject("Puerta10a.Image"), System.Drawing.Image)
        Me.Puerta10a.Location = New System.Drawing.Point(841, 129)
        Me.Puerta10a.Name = "Puerta10a"
        Me.Puerta10a.Size = New System.Drawing.Size(100, 19)
        Me.Puerta10a.TabIndex = 264
        Me.Puerta10a.TabStop = False
        Me.Puerta10a.Visible = False
        '
        'usu10
        '
        Me.usu10.AutoSize = True
        Me.usu10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu10.ForeColor = System.Drawing.Color.Black
        Me.usu10.Location = New System.Drawing.Point(853, 116)
        Me.usu10.Name = "usu10"
        Me.usu10.Size = New System.Drawing.Size(45, 13)
        Me.usu10.TabIndex = 268
        Me.usu10.Text = "Inactiva"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(812, 116)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 13)
        Me.Label13.TabIndex = 270
        Me.Label13.Text = "Acceso:"
        '
        'img9
        '
        Me.img9.BackColor = System.Drawing.Color.Transparent
        Me.img9.Location = New System.Drawing.Point(729, 2)
        Me.img9.Name = "img9"
        Me.img9.Size = New System.Drawing.Size(69, 66)
        Me.img9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img9.TabIndex = 263
        Me.img9.TabStop = False
        '
        'img8
        '
        Me.img8.BackColor = System.Drawing.Color.Transparent
        Me.img8.Location = New System.Drawing.Point(530, 3)
        Me.img8.Name = "img8"
        Me.img8.Size = New System.Drawing.Size(69, 66)
        Me.img8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img8.TabIndex = 262
        Me.img8.TabStop = False
        '
        'img7
        '
        Me.img7.BackColor = System.Drawing.Color.Transparent
        Me.img7.Location = New System.Drawing.Point(332, 3)
        Me.img7.Name = "img7"
        Me.img7.Size = New System.Drawing.Size(69, 66)
        Me.img7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img7.TabIndex = 261
        Me.img7.TabStop = False
        '
        'ListBox7
        '
        Me.ListBox7.FormattingEnabled = True
        Me.ListBox7.Location = New System.Drawing.Point(206, 74)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(195, 43)
        Me.ListBox7.TabIndex = 256
        '
        'ListBox8
        '
        Me.ListBox8.FormattingEnabled = True
        Me.ListBox8.Location = New System.Drawing.Point(405, 74)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.Size = New System.Drawing.Size(195, 43)
        Me.ListBox8.TabIndex = 255
        '
        'Puerta9s
        '
        Me.Puerta9s.BackColor = System.Drawing.Color.Transparent
        Me.Puerta9s.Image = CType(resources.GetObject("Puerta9s.Image"), System.Drawing.Image)
        Me.Puerta9s.Location = New System.Drawing.Point(643, 130)
        Me.Puerta9s.Name = "Puerta9s"
        Me.Puerta9s.Size = New System.Drawing.Size(100, 19)
        Me.Puerta9s.TabIndex = 248
        Me.Puerta9s.TabStop = False
        Me.Puerta9s.Visible = False
        '
        'Puerta9n
        '
        Me.Puerta9n.BackColor = System.Drawing.Color.Transparent
        Me.Puerta9n.Image = CType(resources.GetObject("Puerta9n.Image"), System.Drawing.Image)
        Me.Puerta9n.Location = New System.Drawing.Point(643, 130)
        Me.Puerta9n.Name = "Puerta9n"
        Me.Puerta9n.Size = New System.Drawing.Size(100, 19)
        Me.Puerta9n.TabIndex = 244
        Me.Puerta9n.TabStop = False
        Me.Puerta9n.Visible = False
        '
        'Puerta8s
        '
        Me.Puerta8s.BackColor = System.Drawing.Color.Transparent
        Me.Puerta8s.Image = CType(resources.GetObject("Puerta8s.Image"), System.Drawing.Image)
        Me.Puerta8s.Location = New System.Drawing.Point(444, 131)
        Me.Puerta8s.Name = "Puerta8s"
        Me.Puerta8s.Size = New System.Drawing.Size(100, 19)
        Me.Puerta8s.TabIndex = 247
        Me.Puerta8s.TabStop = False
        Me.Puerta8s.Visible = False
        '
        'Puerta9c
        '
        Me.Puerta9c.BackColor = System.Drawing.Color.Transparent
        Me.Puerta9c.Image = CType(resources.GetObject("Puerta9c.Image"), System.Drawing.Image)
        Me.Puerta9c.Location = New System.Drawing.Point(643, 130)
        Me.Puerta9c.Name = "Puerta9c"
        Me.Puerta9c.Size = New System.Drawing.Size(100, 19)
        Me.Puerta9c.TabIndex = 240
        Me.Puerta9c.TabStop = False
        Me.Puerta9c.Visible = False
        '
        'Puerta9a
        '
        Me.Puerta9a.BackColor = System.Drawing.Color.Transparent
        Me.Puerta9a.Image = CType(resources.GetObject("Puerta9a.Image"), System.Drawing.Image)
        Me.Puerta9a.Location = New System.Drawing.Point(643, 129)
        Me.Puerta9a.Name = "Puerta9a"
        Me.Puerta9a.Size = New System.Drawing.Size(100, 19)
        Me.Puerta9a.TabIndex = 236
        Me.Puerta9a.TabStop = False
        Me.Puerta9a.Visible = False
        '
        'Puerta7s
        '
        Me.Puerta7s.BackColor = System.Drawing.Color.Transparent
        Me.Puerta7s.Image = CType(resources.GetObject("Puerta7s.Image"), System.Drawing.Image)
        Me.Puerta7s.Location = New System.Drawing.Point(243, 130)
        Me.Puerta7s.Name = "Puerta7s"
        Me.Puerta7s.Size = New System.Drawing.Size(100, 19)
        Me.Puerta7s.TabIndex = 246
        Me.Puerta7s.TabStop = False
        Me.Puerta7s.Visible = False
        '
        'Puerta8n
        '
        Me.Puerta8n.BackColor = System.Drawing.Color.Transparent
        Me.Puerta8n.Image = CType(resources.GetObject("Puerta8n.Image"), System.Drawing.Image)
        Me.Puerta8n.Location = New System.Drawing.Point(444, 130)
        Me.Puerta8n.Name = "Puerta8n"
        Me.Puerta8n.Size = New System.Drawing.Size(100, 19)
        Me.Puerta8n.TabIndex = 243
        Me.Puerta8n.TabStop = False
        Me.Puerta8n.Visible = False
        '
        'usu9
        '
        Me.usu9.AutoSize = True
        Me.usu9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu9.ForeColor = System.Drawing.Color.Black
        Me.usu9.Location = New System.Drawing.Point(655, 116)
        Me.usu9.Name = "usu9"
        Me.usu9.Size = New System.Drawing.Size(45, 13)
        Me.usu9.TabIndex = 252
        Me.usu9.Text = "Inactiva"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(17, 117)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 260
        Me.Label15.Text = "Acceso:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(614, 116)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 259
        Me.Label16.Text = "Acceso:"
        '
        'Puerta8c
        '
        Me.Puerta8c.BackColor = System.Drawing.Color.Transparent
        Me.Puerta8c.Image = CType(resources.GetObject("Puerta8c.Image"), System.Drawing.Image)
        Me.Puerta8c.Location = New System.Drawing.Point(444, 130)
        Me.Puerta8c.Name = "Puerta8c"
        Me.Puerta8c.Size = New System.Drawing.Size(100, 19)
        Me.Puerta8c.TabIndex = 239
        Me.Puerta8c.TabStop = False
        Me.Puerta8c.Visible = False
        '
        'Puerta7n
        '
        Me.Puerta7n.BackColor = System.Drawing.Color.Transparent
        Me.Puerta7n.Image = CType(resources.GetObject("Puerta7n.Image"), System.Drawing.Image)
        Me.Puerta7n.Location = New System.Drawing.Point(243, 130)
        Me.Puerta7n.Name = "Puerta7n"
        Me.Puerta7n.Size = New System.Drawing.Size(100, 19)
        Me.Puerta7n.TabIndex = 242
        Me.Puerta7n.TabStop = False
        Me.Puerta7n.Visible = False
        '
        'Puerta8a
        '
        Me.Puerta8a.BackColor = System.Drawing.Color.Transparent
        Me.Puerta8a.Image = CType(resources.GetObject("Puerta8a.Image"), System.Drawing.Image)
        Me.Puerta8a.Location = New System.Drawing.Point(444, 130)
        Me.Puerta8a.Name = "Puerta8a"
        Me.Puerta8a.Size = New System.Drawing.Size(100, 19)
        Me.Puerta8a.TabIndex = 235
        Me.Puerta8a.TabStop = False
        Me.Puerta8a.Visible = False
        '
        'Puerta7c
        '
        Me.Puerta7c.BackColor = System.Drawing.Color.Transparent
        Me.Puerta7c.Image = CType(resources.GetObject("Puerta7c.Image"), System.Drawing.Image)
        Me.Puerta7c.Location = New System.Drawing.Point(243, 130)
        Me.Puerta7c.Name = "Puerta7c"
        Me.Puerta7c.Size = New System.Drawing.Size(100, 19)
        Me.Puerta7c.TabIndex = 238
        Me.Puerta7c.TabStop = False
        Me.Puerta7c.Visible = False
        '
        'usu8
        '
        Me.usu8.AutoSize = True
        Me.usu8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu8.ForeColor = System.Drawing.Color.Black
        Me.usu8.Location = New System.Drawing.Point(457, 116)
        Me.usu8.Name = "usu8"
        Me.usu8.Size = New System.Drawing.Size(45, 13)
        Me.usu8.TabIndex = 251
        Me.usu8.Text = "Inactiva"
        '
        'puerta6s
        '
        Me.puerta6s.BackColor = System.Drawing.Color.Transparent
        Me.puerta6s.Image = CType(resources.GetObject("puerta6s.Image"), System.Drawing.Image)
        Me.puerta6s.Location = New System.Drawing.Point(46, 130)
        Me.puerta6s.Name = "puerta6s"
        Me.puerta6s.Size = New System.Drawing.Size(100, 19)
        Me.puerta6s.TabIndex = 245
        Me.puerta6s.TabStop = False
        Me.puerta6s.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(415, 116)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 258
        Me.Label18.Text = "Acceso:"
        '
        'Puerta7a
        '
        Me.Puerta7a.BackColor = System.Drawing.Color.Transparent
        Me.Puerta7a.Image = CType(resources.GetObject("Puerta7a.Image"), System.Drawing.Image)
        Me.Puerta7a.Location = New System.Drawing.Point(243, 129)
        Me.Puerta7a.Name = "Puerta7a"
        Me.Puerta7a.Size = New System.Drawing.Size(100, 19)
        Me.Puerta7a.TabIndex = 234
        Me.Puerta7a.TabStop = False
        Me.Puerta7a.Visible = False
        '
        'ListBox9
        '
        Me.ListBox9.FormattingEnabled = True
        Me.ListBox9.Location = New System.Drawing.Point(604, 74)
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.Size = New System.Drawing.Size(195, 43)
        Me.ListBox9.TabIndex = 253
        '
        'usu6
        '
        Me.usu6.AutoSize = True
        Me.usu6.BackColor = System.Drawing.Color.Transparent
        Me.usu6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu6.ForeColor = System.Drawing.Color.Black
        Me.usu6.Location = New System.Drawing.Point(59, 117)
        Me.usu6.Name = "usu6"
        Me.usu6.Size = New System.Drawing.Size(45, 13)
        Me.usu6.TabIndex = 249
        Me.usu6.Text = "Inactiva"
        '
        'puerta6n
        '
        Me.puerta6n.BackColor = System.Drawing.Color.Transparent
        Me.puerta6n.Image = CType(resources.GetObject("puerta6n.Image"), System.Drawing.Image)
        Me.puerta6n.Location = New System.Drawing.Point(47, 130)
        Me.puerta6n.Name = "puerta6n"
        Me.puerta6n.Size = New System.Drawing.Size(100, 19)
        Me.puerta6n.TabIndex = 241
        Me.puerta6n.TabStop = False
        Me.puerta6n.Visible = False
        '
        'puerta6a
        '
        Me.puerta6a.BackColor = System.Drawing.Color.Transparent
        Me.puerta6a.Image = CType(resources.GetObject("puerta6a.Image"), System.Drawing.Image)
        Me.puerta6a.Location = New System.Drawing.Point(46, 129)
        Me.puerta6a.Name = "puerta6a"
        Me.puerta6a.Size = New System.Drawing.Size(100, 19)
        Me.puerta6a.TabIndex = 233
        Me.puerta6a.TabStop = False
        Me.puerta6a.Visible = False
        '
        'puerta6c
        '
        Me.puerta6c.BackColor = System.Drawing.Color.Transparent
        Me.puerta6c.Image = CType(resources.GetObject("puerta6c.Image"), System.Drawing.Image)
        Me.puerta6c.Location = New System.Drawing.Point(46, 130)
        Me.puerta6c.Name = "puerta6c"
        Me.puerta6c.Size = New System.Drawing.Size(100, 19)
        Me.puerta6c.TabIndex = 237
        Me.puerta6c.TabStop = False
        Me.puerta6c.Visible = False
        '
        'ListBox10
        '
        Me.ListBox10.FormattingEnabled = True
        Me.ListBox10.Location = New System.Drawing.Point(802, 74)
        Me.ListBox10.Name = "ListBox10"
        Me.ListBox10.Size = New System.Drawing.Size(195, 43)
        Me.ListBox10.TabIndex = 254
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(213, 116)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(46, 13)
        Me.Label20.TabIndex = 257
        Me.Label20.Text = "Acceso:"
        '
        'usu7
        '
        Me.usu7.AutoSize = True
        Me.usu7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu7.ForeColor = System.Drawing.Color.Black
        Me.usu7.Location = New System.Drawing.Point(255, 116)
        Me.usu7.Name = "usu7"
        Me.usu7.Size = New System.Drawing.Size(45, 13)
        Me.usu7.TabIndex = 250
        Me.usu7.Text = "Inactiva"
        '
        'img6
        '
        Me.img6.BackColor = System.Drawing.Color.Transparent
        Me.img6.Location = New System.Drawing.Point(131, 3)
        Me.img6.Name = "img6"
        Me.img6.Size = New System.Drawing.Size(69, 66)
        Me.img6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img6.TabIndex = 232
        Me.img6.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.blq10)
        Me.GroupBox4.Controls.Add(Me.ap10)
        Me.GroupBox4.Controls.Add(Me.blq9)
        Me.GroupBox4.Controls.Add(Me.ap9)
        Me.GroupBox4.Controls.Add(Me.blq8)
        Me.GroupBox4.Controls.Add(Me.ap8)
        Me.GroupBox4.Controls.Add(Me.blq7)
        Me.GroupBox4.Controls.Add(Me.ap7)
        Me.GroupBox4.Controls.Add(Me.blq6)
        Me.GroupBox4.Controls.Add(Me.ap6)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(2, 148)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(999, 68)
        Me.GroupBox4.TabIndex = 169
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Controles Manuales de Puertas"
        Me.GroupBox4.Visible = False
        '
        'blq10
        '
        Me.blq10.ForeColor = System.Drawing.Color.Black
        Me.blq10.Location = New System.Drawing.Point(800, 44)
        Me.blq10.Name = "blq10"
        Me.blq10.Size = New System.Drawing.Size(195, 20)
        Me.blq10.TabIndex = 9
        Me.blq10.Text = "Bloquear Puerta"
        Me.blq10.UseVisualStyleBackColor = True
        '
        'ap10
        '
        Me.ap10.ForeColor = System.Drawing.Color.Black
        Me.ap10.Location = New System.Drawing.Point(800, 19)
        Me.ap10.Name = "ap10"
        Me.ap10.Size = New System.Drawing.Size(195, 25)
        Me.ap10.TabIndex = 8
        Me.ap10.Text = "Abrir Puerta"
        Me.ap10.UseVisualStyleBackColor = True
        '
        'blq9
        '
        Me.blq9.ForeColor = System.Drawing.Color.Black
        Me.blq9.Location = New System.Drawing.Point(602, 44)
        Me.blq9.Name = "blq9"
        Me.blq9.Size = New System.Drawing.Size(195, 20)
        Me.blq9.TabIndex = 7
        Me.blq9.Text = "Bloquear Puerta"
        Me.blq9.UseVisualStyleBackColor = True
        '
        'ap9
        '
        Me.ap9.ForeColor = System.Drawing.Color.Black
        Me.ap9.Location = New System.Drawing.Point(602, 19)
        Me.ap9.Name = "ap9"
        Me.ap9.Size = New System.Drawing.Size(195, 25)
        Me.ap9.TabIndex = 6
        Me.ap9.Text = "Abrir Puerta"
        Me.ap9.UseVisualStyleBackColor = True
        '
        'blq8
        '
        Me.blq8.ForeColor = System.Drawing.Color.Black
        Me.blq8.Location = New System.Drawing.Point(404, 44)
        Me.blq8.Name = "blq8"
        Me.blq8.Size = New System.Drawing.Size(195, 20)
        Me.blq8.TabIndex = 5
        Me.blq8.Text = "Bloquear Puerta"
        Me.blq8.UseVisualStyleBackColor = True
        '
        'ap8
        '
        Me.ap8.ForeColor = System.Drawing.Color.Black
        Me.ap8.Location = New System.Drawing.Point(404, 19)
        Me.ap8.Name = "ap8"
        Me.ap8.Size = New System.Drawing.Size(195, 25)
        Me.ap8.TabIndex = 4
        Me.ap8.Text = "Abrir Puerta"
        Me.ap8.UseVisualStyleBackColor = True
        '
        'blq7
        '
        Me.blq7.ForeColor = System.Drawing.Color.Black
        Me.blq7.Location = New System.Drawing.Point(205, 44)
        Me.blq7.Name = "blq7"
        Me.blq7.Size = New System.Drawing.Size(195, 20)
        Me.blq7.TabIndex = 3
        Me.blq7.Text = "Bloquear Puerta"
        Me.blq7.UseVisualStyleBackColor = True
        '
        'ap7
        '
        Me.ap7.ForeColor = System.Drawing.Color.Black
        Me.ap7.Location = New System.Drawing.Point(205, 19)
        Me.ap7.Name = "ap7"
        Me.ap7.Size = New System.Drawing.Size(195, 25)
        Me.ap7.TabIndex = 2
        Me.ap7.Text = "Abrir Puerta"
        Me.ap7.UseVisualStyleBackColor = True
        '
        'blq6
        '
        Me.blq6.ForeColor = System.Drawing.Color.Black
        Me.blq6.Location = New System.Drawing.Point(6, 44)
        Me.blq6.Name = "blq6"
        Me.blq6.Size = New System.Drawing.Size(195, 20)
        Me.blq6.TabIndex = 1
        Me.blq6.Text = "Bloquear Puerta"
        Me.blq6.UseVisualStyleBackColor = True
        '
        'ap6
        '
        Me.ap6.ForeColor = System.Drawing.Color.Black
        Me.ap6.Location = New System.Drawing.Point(6, 19)
        Me.ap6.Name = "ap6"
        Me.ap6.Size = New System.Drawing.Size(195, 25)
        Me.ap6.TabIndex = 0
        Me.ap6.Text = "Abrir Puerta"
        Me.ap6.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.np15)
        Me.Panel4.Controls.Add(Me.np14)
        Me.Panel4.Controls.Add(Me.np13)
        Me.Panel4.Controls.Add(Me.np12)
        Me.Panel4.Controls.Add(Me.np11)
        Me.Panel4.Controls.Add(Me.Label43)
        Me.Panel4.Controls.Add(Me.Label44)
        Me.Panel4.Controls.Add(Me.Label45)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.img15)
        Me.Panel4.Controls.Add(Me.ListBox11)
        Me.Panel4.Controls.Add(Me.Puerta15s)
        Me.Panel4.Controls.Add(Me.Puerta15n)
        Me.Panel4.Controls.Add(Me.Puerta15c)
        Me.Panel4.Controls.Add(Me.Puerta15a)
        Me.Panel4.Controls.Add(Me.usu15)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Controls.Add(Me.img14)
        Me.Panel4.Controls.Add(Me.img13)
        Me.Panel4.Controls.Add(Me.img12)
        Me.Panel4.Controls.Add(Me.ListBox12)
        Me.Panel4.Controls.Add(Me.ListBox13)
        Me.Panel4.Controls.Add(Me.Puerta14s)
        Me.Panel4.Controls.Add(Me.Puerta14n)
        Me.Panel4.Controls.Add(Me.Puerta13s)
        Me.Panel4.Controls.Add(Me.Puerta14c)
        Me.Panel4.Controls.Add(Me.Puerta14a)
        Me.Panel4.Controls.Add(Me.Puerta12s)
        Me.Panel4.Controls.Add(Me.Puerta13n)
        Me.Panel4.Controls.Add(Me.usu14)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.Puerta13c)
        Me.Panel4.Controls.Add(Me.Puerta12n)
        Me.Panel4.Controls.Add(Me.Puerta13a)
        Me.Panel4.Controls.Add(Me.Puerta12c)
        Me.Panel4.Controls.Add(Me.usu13)
        Me.Panel4.Controls.Add(Me.Puerta11s)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.Puerta12a)
        Me.Panel4.Controls.Add(Me.ListBox14)
        Me.Panel4.Controls.Add(Me.usu11)
        Me.Panel4.Controls.Add(Me.Puerta11n)
        Me.Panel4.Controls.Add(Me.Puerta11a)
        Me.Panel4.Controls.Add(Me.Puerta11c)
        Me.Panel4.Controls.Add(Me.ListBox15)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.usu12)
        Me.Panel4.Controls.Add(Me.img11)
        Me.Panel4.Controls.Add(Me.GroupBox5)
        Me.Panel4.Location = New System.Drawing.Point(7, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1007, 220)
        Me.Panel4.TabIndex = 274
        '
        'np15
        '
        Me.np15.AutoSize = True
        Me.np15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np15.ForeColor = System.Drawing.Color.Black
        Me.np15.Location = New System.Drawing.Point(797, 24)
        Me.np15.Name = "np15"
        Me.np15.Size = New System.Drawing.Size(41, 13)
        Me.np15.TabIndex = 287
        Me.np15.Text = "P Nº15"
        '
        'np14
        '
        Me.np14.AutoSize = True
        Me.np14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np14.ForeColor = System.Drawing.Color.Black
        Me.np14.Location = New System.Drawing.Point(598, 24)
        Me.np14.Name = "np14"
        Me.np14.Size = New System.Drawing.Size(41, 13)
        Me.np14.TabIndex = 286
        Me.np14.Text = "P Nº14"
        '
        'np13
        '
        Me.np13.AutoSize = True
        Me.np13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np13.ForeColor = System.Drawing.Color.Black
        Me.np13.Location = New System.Drawing.Point(400, 24)
        Me.np13.Name = "np13"
        Me.np13.Size = New System.Drawing.Size(41, 13)
        Me.np13.TabIndex = 285
        Me.np13.Text = "P Nº13"
        '
        'np12
        '
        Me.np12.AutoSize = True
        Me.np12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np12.ForeColor = System.Drawing.Color.Black
        Me.np12.Location = New System.Drawing.Point(202, 24)
        Me.np12.Name = "np12"
        Me.np12.Size = New System.Drawing.Size(41, 13)
        Me.np12.TabIndex = 284
        Me.np12.Text = "P Nº12"
        '
        'np11
        '
        Me.np11.AutoSize = True
        Me.np11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np11.ForeColor = System.Drawing.Color.Black
        Me.np11.Location = New System.Drawing.Point(2, 24)
        Me.np11.Name = "np11"
        Me.np11.Size = New System.Drawing.Size(41, 13)
        Me.np11.TabIndex = 283
        Me.np11.Text = "P Nº11"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(797, 2)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(47, 13)
        Me.Label43.TabIndex = 282
        Me.Label43.Text = "P Nº15"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(598, 2)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(47, 13)
        Me.Label44.TabIndex = 281
        Me.Label44.Text = "P Nº14"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(400, 2)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(47, 13)
        Me.Label45.TabIndex = 280
        Me.Label45.Text = "P Nº13"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(202, 2)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(47, 13)
        Me.Label46.TabIndex = 279
        Me.Label46.Text = "P Nº12"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(2, 2)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(47, 13)
        Me.Label47.TabIndex = 278
        Me.Label47.Text = "P Nº11"
        '
        'img15
        '
        Me.img15.BackColor = System.Drawing.Color.Transparent
        Me.img15.Location = New System.Drawing.Point(928, 3)
        Me.img15.Name = "img15"
        Me.img15.Size = New System.Drawing.Size(69, 66)
        Me.img15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img15.TabIndex = 271
        Me.img15.TabStop = False
        '
        'ListBox11
        '
        Me.ListBox11.FormattingEnabled = True
        Me.ListBox11.Location = New System.Drawing.Point(8, 74)
        Me.ListBox11.Name = "ListBox11"
        Me.ListBox11.Size = New System.Drawing.Size(195, 43)
        Me.ListBox11.TabIndex = 269
        '
        'Puerta15s
        '
        Me.Puerta15s.BackColor = System.Drawing.Color.Transparent
        Me.Puerta15s.Image = CType(resources.GetObject("Puerta15s.Image"), System.Drawing.Image)
        Me.Puerta15s.Location = New System.Drawing.Point(841, 130)
        Me.Puerta15s.Name = "Puerta15s"
        Me.Puerta15s.Size = New System.Drawing.Size(100, 19)
        Me.Puerta15s.TabIndex = 267
        Me.Puerta15s.TabStop = False
        Me.Puerta15s.Visible = False
        '
        'Puerta15n
        '
        Me.Puerta15n.BackColor = System.Drawing.Color.Transparent
        Me.Puerta15n.Image = CType(resources.GetObject("Puerta15n.Image"), System.Drawing.Image)
        Me.Puerta15n.Location = New System.Drawing.Point(841, 130)
        Me.Puerta15n.Name = "Puerta15n"
        Me.Puerta15n.Size = New System.Drawing.Size(100, 19)
        Me.Puerta15n.TabIndex = 266
        Me.Puerta15n.TabStop = False
        Me.Puerta15n.Visible = False
        '
        'Puerta15c
        '
        Me.Puerta15c.BackColor = System.Drawing.Color.Transparent
        Me.Puerta15c.Image = CType(resources.GetObject("Puerta15c.Image"), System.Drawing.Image)
        Me.Puerta15c.Location = New System.Drawing.Point(841, 130)
        Me.Puerta15c.Name = "Puerta15c"
        Me.Puerta15c.Size = New System.Drawing.Size(100, 19)
        Me.Puerta15c.TabIndex = 265
        Me.Puerta15c.TabStop = False
        Me.Puerta15c.Visible = False
        '
        'Puerta15a
        '
        Me.Puerta15a.BackColor = System.Drawing.Color.Transparent
        Me.Puerta15a.Image = CType(resources.GetObject("Puerta15a.Image"), System.Drawing.Image)
        Me.Puerta15a.Location = New System.Drawing.Point(841, 129)
        Me.Puerta15a.Name = "Puerta15a"
        Me.Puerta15a.Size = New System.Drawing.Size(100, 19)
        Me.Puerta15a.TabIndex = 264
        Me.Puerta15a.TabStop = False
        Me.Puerta15a.Visible = False
        '
        'usu15
        '
        Me.usu15.AutoSize = True
        Me.usu15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu15.ForeColor = System.Drawing.Color.Black
        Me.usu15.Location = New System.Drawing.Point(853, 116)
        Me.usu15.Name = "usu15"
        Me.usu15.Size = New System.Drawing.Size(45, 13)
        Me.usu15.TabIndex = 268
        Me.usu15.Text = "Inactiva"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(812, 116)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(46, 13)
        Me.Label23.TabIndex = 270
        Me.Label23.Text = "Acceso:"
        '
        'img14
        '
        Me.img14.BackColor = System.Drawing.Color.Transparent
        Me.img14.Location = New System.Drawing.Point(730, 3)
        Me.img14.Name = "img14"
        Me.img14.Size = New System.Drawing.Size(69, 66)
        Me.img14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img14.TabIndex = 263
        Me.img14.TabStop = False
        '
        'img13
        '
        Me.img13.BackColor = System.Drawing.Color.Transparent
        Me.img13.Location = New System.Drawing.Point(531, 3)
        Me.img13.Name = "img13"
        Me.img13.Size = New System.Drawing.Size(69, 66)
        Me.img13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img13.TabIndex = 262
        Me.img13.TabStop = False
        '
        'img12
        '
        Me.img12.BackColor = System.Drawing.Color.Transparent
        Me.img12.Location = New System.Drawing.Point(331, 3)
        Me.img12.Name = "img12"
        Me.img12.Size = New System.Drawing.Size(69, 66)
        Me.img12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img12.TabIndex = 261
        Me.img12.TabStop = False
        '
        'ListBox12
        '
        Me.ListBox12.FormattingEnabled = True
        Me.ListBox12.Location = New System.Drawing.Point(208, 74)
        Me.ListBox12.Name = "ListBox12"
        Me.ListBox12.Size = New System.Drawing.Size(195, 43)
        Me.ListBox12.TabIndex = 256
        '
        'ListBox13
        '
        Me.ListBox13.FormattingEnabled = True
        Me.ListBox13.Location = New System.Drawing.Point(407, 74)
        Me.ListBox13.Name = "ListBox13"
        Me.ListBox13.Size = New System.Drawing.Size(195, 43)
        Me.ListBox13.TabIndex = 255
        '
        'Puerta14s
        '
        Me.Puerta14s.BackColor = System.Drawing.Color.Transparent
        Me.Puerta14s.Image = CType(resources.GetObject("Puerta14s.Image"), System.Drawing.Image)
        Me.Puerta14s.Location = New System.Drawing.Point(643, 130)
        Me.Puerta14s.Name = "Puerta14s"
        Me.Puerta14s.Size = New System.Drawing.Size(100, 19)
        Me.Puerta14s.TabIndex = 248
        Me.Puerta14s.TabStop = False
        Me.Puerta14s.Visible = False
        '
        'Puerta14n
        '
        Me.Puerta14n.BackColor = System.Drawing.Color.Transparent
        Me.Puerta14n.Image = CType(resources.GetObject("Puerta14n.Image"), System.Drawing.Image)
        Me.Puerta14n.Location = New System.Drawing.Point(643, 130)
        Me.Puerta14n.Name = "Puerta14n"
        Me.Puerta14n.Size = New System.Drawing.Size(100, 19)
        Me.Puerta14n.TabIndex = 244
        Me.Puerta14n.TabStop = False
        Me.Puerta14n.Visible = False
        '
        'Puerta13s
        '
        Me.Puerta13s.BackColor = System.Drawing.Color.Transparent
        Me.Puerta13s.Image = CType(resources.GetObject("Puerta13s.Image"), System.Drawing.Image)
        Me.Puerta13s.Location = New System.Drawing.Point(444, 131)
        Me.Puerta13s.Name = "Puerta13s"
        Me.Puerta13s.Size = New System.Drawing.Size(100, 19)
        Me.Puerta13s.TabIndex = 247
        Me.Puerta13s.TabStop = False
        Me.Puerta13s.Visible = False
        '
        'Puerta14c
        '
        Me.Puerta14c.BackColor = System.Drawing.Color.Transparent
        Me.Puerta14c.Image = CType(resources.GetObject("Puerta14c.Image"), System.Drawing.Image)
        Me.Puerta14c.Location = New System.Drawing.Point(643, 130)
        Me.Puerta14c.Name = "Puerta14c"
        Me.Puerta14c.Size = New System.Drawing.Size(100, 19)
        Me.Puerta14c.TabIndex = 240
        Me.Puerta14c.TabStop = False
        Me.Puerta14c.Visible = False
        '
        'Puerta14a
        '
        Me.Puerta14a.BackColor = System.Drawing.Color.Transparent
        Me.Puerta14a.Image = CType(resources.GetObject("Puerta14a.Image"), System.Drawing.Image)
        Me.Puerta14a.Location = New System.Drawing.Point(643, 129)
        Me.Puerta14a.Name = "Puerta14a"
        Me.Puerta14a.Size = New System.Drawing.Size(100, 19)
        Me.Puerta14a.TabIndex = 236
        Me.Puerta14a.TabStop = False
        Me.Puerta14a.Visible = False
        '
        'Puerta12s
        '
        Me.Puerta12s.BackColor = System.Drawing.Color.Transparent
        Me.Puerta12s.Image = CType(resources.GetObject("Puerta12s.Image"), System.Drawing.Image)
        Me.Puerta12s.Location = New System.Drawing.Point(243, 130)
        Me.Puerta12s.Name = "Puerta12s"
        Me.Puerta12s.Size = New System.Drawing.Size(100, 19)
        Me.Puerta12s.TabIndex = 246
        Me.Puerta12s.TabStop = False
        Me.Puerta12s.Visible = False
        '
        'Puerta13n
        '
        Me.Puerta13n.BackColor = System.Drawing.Color.Transparent
        Me.Puerta13n.Image = CType(resources.GetObject("Puerta13n.Image"), System.Drawing.Image)
        Me.Puerta13n.Location = New System.Drawing.Point(444, 130)
        Me.Puerta13n.Name = "Puerta13n"
        Me.Puerta13n.Size = New System.Drawing.Size(100, 19)
        Me.Puerta13n.TabIndex = 243
        Me.Puerta13n.TabStop = False
        Me.Puerta13n.Visible = False
        '
        'usu14
        '
        Me.usu14.AutoSize = True
        Me.usu14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu14.ForeColor = System.Drawing.Color.Black
        Me.usu14.Location = New System.Drawing.Point(655, 116)
        Me.usu14.Name = "usu14"
        Me.usu14.Size = New System.Drawing.Size(45, 13)
        Me.usu14.TabIndex = 252
        Me.usu14.Text = "Inactiva"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(17, 117)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(46, 13)
        Me.Label25.TabIndex = 260
        Me.Label25.Text = "Acceso:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(614, 116)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(46, 13)
        Me.Label26.TabIndex = 259
        Me.Label26.Text = "Acceso:"
        '
        'Puerta13c
        '
        Me.Puerta13c.BackColor = System.Drawing.Color.Transparent
        Me.Puerta13c.Image = CType(resources.GetObject("Puerta13c.Image"), System.Drawing.Image)
        Me.Puerta13c.Location = New System.Drawing.Point(444, 130)
        Me.Puerta13c.Name = "Puerta13c"
        Me.Puerta13c.Size = New System.Drawing.Size(100, 19)
        Me.Puerta13c.TabIndex = 239
        Me.Puerta13c.TabStop = False
        Me.Puerta13c.Visible = False
        '
        'Puerta12n
        '
        Me.Puerta12n.BackColor = System.Drawing.Color.Transparent
        Me.Puerta12n.Image = CType(resources.GetObject("Puerta12n.Image"), System.Drawing.Image)
        Me.Puerta12n.Location = New System.Drawing.Point(243, 130)
        Me.Puerta12n.Name = "Puerta12n"
        Me.Puerta12n.Size = New System.Drawing.Size(100, 19)
        Me.Puerta12n.TabIndex = 242
        Me.Puerta12n.TabStop = False
        Me.Puerta12n.Visible = False
        '
        'Puerta13a
        '
        Me.Puerta13a.BackColor = System.Drawing.Color.Transparent
        Me.Puerta13a.Image = CType(resources.GetObject("Puerta13a.Image"), System.Drawing.Image)
        Me.Puerta13a.Location = New System.Drawing.Point(444, 130)
        Me.Puerta13a.Name = "Puerta13a"
        Me.Puerta13a.Size = New System.Drawing.Size(100, 19)
        Me.Puerta13a.TabIndex = 235
        Me.Puerta13a.TabStop = False
        Me.Puerta13a.Visible = False
        '
        'Puerta12c
        '
        Me.Puerta12c.BackColor = System.Drawing.Color.Transparent
        Me.Puerta12c.Image = CType(resources.GetObject("Puerta12c.Image"), System.Drawing.Image)
        Me.Puerta12c.Location = New System.Drawing.Point(243, 130)
        Me.Puerta12c.Name = "Puerta12c"
        Me.Puerta12c.Size = New System.Drawing.Size(100, 19)
        Me.Puerta12c.TabIndex = 238
        Me.Puerta12c.TabStop = False
        Me.Puerta12c.Visible = False
        '
        'usu13
        '
        Me.usu13.AutoSize = True
        Me.usu13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu13.ForeColor = System.Drawing.Color.Black
        Me.usu13.Location = New System.Drawing.Point(457, 116)
        Me.usu13.Name = "usu13"
        Me.usu13.Size = New System.Drawing.Size(45, 13)
        Me.usu13.TabIndex = 251
        Me.usu13.Text = "Inactiva"
        '
        'Puerta11s
        '
        Me.Puerta11s.BackColor = System.Drawing.Color.Transparent
        Me.Puerta11s.Image = CType(resources.GetObject("Puerta11s.Image"), System.Drawing.Image)
        Me.Puerta11s.Location = New System.Drawing.Point(45, 130)
        Me.Puerta11s.Name = "Puerta11s"
        Me.Puerta11s.Size = New System.Drawing.Size(100, 19)
        Me.Puerta11s.TabIndex = 245
        Me.Puerta11s.TabStop = False
        Me.Puerta11s.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(415, 116)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(46, 13)
        Me.Label28.TabIndex = 258
        Me.Label28.Text = "Acceso:"
        '
        'Puerta12a
        '
        Me.Puerta12a.BackColor = System.Drawing.Color.Transparent
        Me.Puerta12a.Image = CType(resources.GetObject("Puerta12a.Image"), System.Drawing.Image)
        Me.Puerta12a.Location = New System.Drawing.Point(243, 129)
        Me.Puerta12a.Name = "Puerta12a"
        Me.Puerta12a.Size = New System.Drawing.Size(100, 19)
        Me.Puerta12a.TabIndex = 234
        Me.Puerta12a.TabStop = False
        Me.Puerta12a.Visible = False
        '
        'ListBox14
        '
        Me.ListBox14.FormattingEnabled = True
        Me.ListBox14.Location = New System.Drawing.Point(605, 74)
        Me.ListBox14.Name = "ListBox14"
        Me.ListBox14.Size = New System.Drawing.Size(195, 43)
        Me.ListBox14.TabIndex = 253
        '
        'usu11
        '
        Me.usu11.AutoSize = True
        Me.usu11.BackColor = System.Drawing.Color.Transparent
        Me.usu11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu11.ForeColor = System.Drawing.Color.Black
        Me.usu11.Location = New System.Drawing.Point(59, 117)
        Me.usu11.Name = "usu11"
        Me.usu11.Size = New System.Drawing.Size(45, 13)
        Me.usu11.TabIndex = 249
        Me.usu11.Text = "Inactiva"
        '
        'Puerta11n
        '
        Me.Puerta11n.BackColor = System.Drawing.Color.Transparent
        Me.Puerta11n.Image = CType(resources.GetObject("Puerta11n.Image"), System.Drawing.Image)
        Me.Puerta11n.Location = New System.Drawing.Point(46, 130)
        Me.Puerta11n.Name = "Puerta11n"
        Me.Puerta11n.Size = New System.Drawing.Size(100, 19)
        Me.Puerta11n.TabIndex = 241
        Me.Puerta11n.TabStop = False
        Me.Puerta11n.Visible = False
        '
        'Puerta11a
        '
        Me.Puerta11a.BackColor = System.Drawing.Color.Transparent
        Me.Puerta11a.Image = CType(resources.GetObject("Puerta11a.Image"), System.Drawing.Image)
        Me.Puerta11a.Location = New System.Drawing.Point(45, 129)
        Me.Puerta11a.Name = "Puerta11a"
        Me.Puerta11a.Size = New System.Drawing.Size(100, 19)
        Me.Puerta11a.TabIndex = 233
        Me.Puerta11a.TabStop = False
        Me.Puerta11a.Visible = False
        '
        'Puerta11c
        '
        Me.Puerta11c.BackColor = System.Drawing.Color.Transparent
        Me.Puerta11c.Image = CType(resources.GetObject("Puerta11c.Image"), System.Drawing.Image)
        Me.Puerta11c.Location = New System.Drawing.Point(46, 130)
        Me.Puerta11c.Name = "Puerta11c"
        Me.Puerta11c.Size = New System.Drawing.Size(100, 19)
        Me.Puerta11c.TabIndex = 237
        Me.Puerta11c.TabStop = False
        Me.Puerta11c.Visible = False
        '
        'ListBox15
        '
        Me.ListBox15.FormattingEnabled = True
        Me.ListBox15.Location = New System.Drawing.Point(804, 74)
        Me.ListBox15.Name = "ListBox15"
        Me.ListBox15.Size = New System.Drawing.Size(195, 43)
        Me.ListBox15.TabIndex = 254
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(213, 116)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 13)
        Me.Label30.TabIndex = 257
        Me.Label30.Text = "Acceso:"
        '
        'usu12
        '
        Me.usu12.AutoSize = True
        Me.usu12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu12.ForeColor = System.Drawing.Color.Black
        Me.usu12.Location = New System.Drawing.Point(255, 116)
        Me.usu12.Name = "usu12"
        Me.usu12.Size = New System.Drawing.Size(45, 13)
        Me.usu12.TabIndex = 250
        Me.usu12.Text = "Inactiva"
        '
        'img11
        '
        Me.img11.BackColor = System.Drawing.Color.Transparent
        Me.img11.Location = New System.Drawing.Point(132, 3)
        Me.img11.Name = "img11"
        Me.img11.Size = New System.Drawing.Size(69, 66)
        Me.img11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img11.TabIndex = 232
        Me.img11.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.blq15)
        Me.GroupBox5.Controls.Add(Me.ap15)
        Me.GroupBox5.Controls.Add(Me.blq14)
        Me.GroupBox5.Controls.Add(Me.ap14)
        Me.GroupBox5.Controls.Add(Me.blq13)
        Me.GroupBox5.Controls.Add(Me.ap13)
        Me.GroupBox5.Controls.Add(Me.blq12)
        Me.GroupBox5.Controls.Add(Me.ap12)
        Me.GroupBox5.Controls.Add(Me.blq11)
        Me.GroupBox5.Controls.Add(Me.ap11)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(2, 148)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(999, 68)
        Me.GroupBox5.TabIndex = 169
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Controles Manuales de Puertas"
        Me.GroupBox5.Visible = False
        '
        'blq15
        '
        Me.blq15.ForeColor = System.Drawing.Color.Black
        Me.blq15.Location = New System.Drawing.Point(800, 44)
        Me.blq15.Name = "blq15"
        Me.blq15.Size = New System.Drawing.Size(195, 20)
        Me.blq15.TabIndex = 9
        Me.blq15.Text = "Bloquear Puerta"
        Me.blq15.UseVisualStyleBackColor = True
        '
        'ap15
        '
        Me.ap15.ForeColor = System.Drawing.Color.Black
        Me.ap15.Location = New System.Drawing.Point(800, 19)
        Me.ap15.Name = "ap15"
        Me.ap15.Size = New System.Drawing.Size(195, 25)
        Me.ap15.TabIndex = 8
        Me.ap15.Text = "Abrir Puerta"
        Me.ap15.UseVisualStyleBackColor = True
        '
        'blq14
        '
        Me.blq14.ForeColor = System.Drawing.Color.Black
        Me.blq14.Location = New System.Drawing.Point(602, 44)
        Me.blq14.Name = "blq14"
        Me.blq14.Size = New System.Drawing.Size(195, 20)
        Me.blq14.TabIndex = 7
        Me.blq14.Text = "Bloquear Puerta"
        Me.blq14.UseVisualStyleBackColor = True
        '
        'ap14
        '
        Me.ap14.ForeColor = System.Drawing.Color.Black
        Me.ap14.Location = New System.Drawing.Point(602, 19)
        Me.ap14.Name = "ap14"
        Me.ap14.Size = New System.Drawing.Size(195, 25)
        Me.ap14.TabIndex = 6
        Me.ap14.Text = "Abrir Puerta"
        Me.ap14.UseVisualStyleBackColor = True
        '
        'blq13
        '
        Me.blq13.ForeColor = System.Drawing.Color.Black
        Me.blq13.Location = New System.Drawing.Point(404, 44)
        Me.blq13.Name = "blq13"
        Me.blq13.Size = New System.Drawing.Size(195, 20)
        Me.blq13.TabIndex = 5
        Me.blq13.Text = "Bloquear Puerta"
        Me.blq13.UseVisualStyleBackColor = True
        '
        'ap13
        '
        Me.ap13.ForeColor = System.Drawing.Color.Black
        Me.ap13.Location = New System.Drawing.Point(404, 19)
        Me.ap13.Name = "ap13"
        Me.ap13.Size = New System.Drawing.Size(195, 25)
        Me.ap13.TabIndex = 4
        Me.ap13.Text = "Abrir Puerta"
        Me.ap13.UseVisualStyleBackColor = True
        '
        'blq12
        '
        Me.blq12.ForeColor = System.Drawing.Color.Black
        Me.blq12.Location = New System.Drawing.Point(205, 44)
        Me.blq12.Name = "blq12"
        Me.blq12.Size = New System.Drawing.Size(195, 20)
        Me.blq12.TabIndex = 3
        Me.blq12.Text = "Bloquear Puerta"
        Me.blq12.UseVisualStyleBackColor = True
        '
        'ap12
        '
        Me.ap12.ForeColor = System.Drawing.Color.Black
        Me.ap12.Location = New System.Drawing.Point(205, 19)
        Me.ap12.Name = "ap12"
        Me.ap12.Size = New System.Drawing.Size(195, 25)
        Me.ap12.TabIndex = 2
        Me.ap12.Text = "Abrir Puerta"
        Me.ap12.UseVisualStyleBackColor = True
        '
        'blq11
        '
        Me.blq11.ForeColor = System.Drawing.Color.Black
        Me.blq11.Location = New System.Drawing.Point(6, 44)
        Me.blq11.Name = "blq11"
        Me.blq11.Size = New System.Drawing.Size(195, 20)
        Me.blq11.TabIndex = 1
        Me.blq11.Text = "Bloquear Puerta"
        Me.blq11.UseVisualStyleBackColor = True
        '
        'ap11
        '
        Me.ap11.ForeColor = System.Drawing.Color.Black
        Me.ap11.Location = New System.Drawing.Point(6, 19)
        Me.ap11.Name = "ap11"
        Me.ap11.Size = New System.Drawing.Size(195, 25)
        Me.ap11.TabIndex = 0
        Me.ap11.Text = "Abrir Puerta"
        Me.ap11.UseVisualStyleBackColor = True
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.Transparent
        Me.panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel1.Controls.Add(Me.np5)
        Me.panel1.Controls.Add(Me.np4)
        Me.panel1.Controls.Add(Me.np3)
        Me.panel1.Controls.Add(Me.np2)
        Me.panel1.Controls.Add(Me.np1)
        Me.panel1.Controls.Add(Me.Label37)
        Me.panel1.Controls.Add(Me.Label36)
        Me.panel1.Controls.Add(Me.Label35)
        Me.panel1.Controls.Add(Me.Label34)
        Me.panel1.Controls.Add(Me.Label33)
        Me.panel1.Controls.Add(Me.img5)
        Me.panel1.Controls.Add(Me.Listbox5)
        Me.panel1.Controls.Add(Me.puerta5s)
        Me.panel1.Controls.Add(Me.puerta5n)
        Me.panel1.Controls.Add(Me.puerta5c)
        Me.panel1.Controls.Add(Me.puerta5a)
        Me.panel1.Controls.Add(Me.usu5)
        Me.panel1.Controls.Add(Me.Label11)
        Me.panel1.Controls.Add(Me.img4)
        Me.panel1.Controls.Add(Me.img3)
        Me.panel1.Controls.Add(Me.img2)
        Me.panel1.Controls.Add(Me.ListBox4)
        Me.panel1.Controls.Add(Me.ListBox3)
        Me.panel1.Controls.Add(Me.puerta4s)
        Me.panel1.Controls.Add(Me.puerta4n)
        Me.panel1.Controls.Add(Me.puerta3s)
        Me.panel1.Controls.Add(Me.puerta4c)
        Me.panel1.Controls.Add(Me.puerta4a)
        Me.panel1.Controls.Add(Me.puerta2s)
        Me.panel1.Controls.Add(Me.puerta3n)
        Me.panel1.Controls.Add(Me.usu4)
        Me.panel1.Controls.Add(Me.Label1)
        Me.panel1.Controls.Add(Me.Label4)
        Me.panel1.Controls.Add(Me.puerta3c)
        Me.panel1.Controls.Add(Me.puerta2n)
        Me.panel1.Controls.Add(Me.puerta3a)
        Me.panel1.Controls.Add(Me.puerta2c)
        Me.panel1.Controls.Add(Me.usu3)
        Me.panel1.Controls.Add(Me.puerta1s)
        Me.panel1.Controls.Add(Me.Label3)
        Me.panel1.Controls.Add(Me.puerta2a)
        Me.panel1.Controls.Add(Me.ListBox1)
        Me.panel1.Controls.Add(Me.usu1)
        Me.panel1.Controls.Add(Me.puerta1n)
        Me.panel1.Controls.Add(Me.puerta1a)
        Me.panel1.Controls.Add(Me.puerta1c)
        Me.panel1.Controls.Add(Me.ListBox2)
        Me.panel1.Controls.Add(Me.Label2)
        Me.panel1.Controls.Add(Me.usu2)
        Me.panel1.Controls.Add(Me.img1)
        Me.panel1.Controls.Add(Me.ghutr)
        Me.panel1.ForeColor = System.Drawing.Color.Black
        Me.panel1.Location = New System.Drawing.Point(7, 449)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(1007, 220)
        Me.panel1.TabIndex = 272
        '
        'np5
        '
        Me.np5.AutoSize = True
        Me.np5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np5.ForeColor = System.Drawing.Color.Black
        Me.np5.Location = New System.Drawing.Point(800, 19)
        Me.np5.Name = "np5"
        Me.np5.Size = New System.Drawing.Size(35, 13)
        Me.np5.TabIndex = 282
        Me.np5.Text = "P Nº5"
        '
        'np4
        '
        Me.np4.AutoSize = True
        Me.np4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np4.ForeColor = System.Drawing.Color.Black
        Me.np4.Location = New System.Drawing.Point(601, 19)
        Me.np4.Name = "np4"
        Me.np4.Size = New System.Drawing.Size(35, 13)
        Me.np4.TabIndex = 281
        Me.np4.Text = "P Nº4"
        '
        'np3
        '
        Me.np3.AutoSize = True
        Me.np3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np3.ForeColor = System.Drawing.Color.Black
        Me.np3.Location = New System.Drawing.Point(403, 19)
        Me.np3.Name = "np3"
        Me.np3.Size = New System.Drawing.Size(35, 13)
        Me.np3.TabIndex = 280
        Me.np3.Text = "P Nº3"
        '
        'np2
        '
        Me.np2.AutoSize = True
        Me.np2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np2.ForeColor = System.Drawing.Color.Black
        Me.np2.Location = New System.Drawing.Point(205, 19)
        Me.np2.Name = "np2"
        Me.np2.Size = New System.Drawing.Size(35, 13)
        Me.np2.TabIndex = 279
        Me.np2.Text = "P Nº2"
        '
        'np1
        '
        Me.np1.AutoSize = True
        Me.np1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.np1.ForeColor = System.Drawing.Color.Black
        Me.np1.Location = New System.Drawing.Point(5, 19)
        Me.np1.Name = "np1"
        Me.np1.Size = New System.Drawing.Size(35, 13)
        Me.np1.TabIndex = 278
        Me.np1.Text = "P Nº1"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(799, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(40, 13)
        Me.Label37.TabIndex = 277
        Me.Label37.Text = "P Nº5"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(600, 2)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(40, 13)
        Me.Label36.TabIndex = 276
        Me.Label36.Text = "P Nº4"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(402, 2)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 13)
        Me.Label35.TabIndex = 275
        Me.Label35.Text = "P Nº3"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(204, 2)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 13)
        Me.Label34.TabIndex = 274
        Me.Label34.Text = "P Nº2"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(4, 2)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 13)
        Me.Label33.TabIndex = 273
        Me.Label33.Text = "P Nº1"
        '
        'img5
        '
        Me.img5.BackColor = System.Drawing.Color.Transparent
        Me.img5.Location = New System.Drawing.Point(928, 3)
        Me.img5.Name = "img5"
        Me.img5.Size = New System.Drawing.Size(69, 66)
        Me.img5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img5.TabIndex = 271
        Me.img5.TabStop = False
        '
        'Listbox5
        '
        Me.Listbox5.FormattingEnabled = True
        Me.Listbox5.Location = New System.Drawing.Point(801, 74)
        Me.Listbox5.Name = "Listbox5"
        Me.Listbox5.Size = New System.Drawing.Size(195, 43)
        Me.Listbox5.TabIndex = 269
        '
        'puerta5s
        '
        Me.puerta5s.BackColor = System.Drawing.Color.Transparent
        Me.puerta5s.Image = CType(resources.GetObject("puerta5s.Image"), System.Drawing.Image)
        Me.puerta5s.Location = New System.Drawing.Point(841, 130)
        Me.puerta5s.Name = "puerta5s"
        Me.puerta5s.Size = New System.Drawing.Size(100, 19)
        Me.puerta5s.TabIndex = 267
        Me.puerta5s.TabStop = False
        Me.puerta5s.Visible = False
        '
        'puerta5n
        '
        Me.puerta5n.BackColor = System.Drawing.Color.Transparent
        Me.puerta5n.Image = CType(resources.GetObject("puerta5n.Image"), System.Drawing.Image)
        Me.puerta5n.Location = New System.Drawing.Point(841, 130)
        Me.puerta5n.Name = "puerta5n"
        Me.puerta5n.Size = New System.Drawing.Size(100, 19)
        Me.puerta5n.TabIndex = 266
        Me.puerta5n.TabStop = False
        Me.puerta5n.Visible = False
        '
        'puerta5c
        '
        Me.puerta5c.BackColor = System.Drawing.Color.Transparent
        Me.puerta5c.Image = CType(resources.GetObject("puerta5c.Image"), System.Drawing.Image)
        Me.puerta5c.Location = New System.Drawing.Point(840, 130)
        Me.puerta5c.Name = "puerta5c"
        Me.puerta5c.Size = New System.Drawing.Size(100, 19)
        Me.puerta5c.TabIndex = 265
        Me.puerta5c.TabStop = False
        Me.puerta5c.Visible = False
        '
        'puerta5a
        '
        Me.puerta5a.BackColor = System.Drawing.Color.Transparent
        Me.puerta5a.Image = CType(resources.GetObject("puerta5a.Image"), System.Drawing.Image)
        Me.puerta5a.Location = New System.Drawing.Point(840, 129)
        Me.puerta5a.Name = "puerta5a"
        Me.puerta5a.Size = New System.Drawing.Size(100, 19)
        Me.puerta5a.TabIndex = 264
        Me.puerta5a.TabStop = False
        Me.puerta5a.Visible = False
        '
        'usu5
        '
        Me.usu5.AutoSize = True
        Me.usu5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu5.ForeColor = System.Drawing.Color.Black
        Me.usu5.Location = New System.Drawing.Point(852, 116)
        Me.usu5.Name = "usu5"
        Me.usu5.Size = New System.Drawing.Size(45, 13)
        Me.usu5.TabIndex = 268
        Me.usu5.Text = "Inactiva"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(811, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 270
        Me.Label11.Text = "Acceso:"
        '
        'img4
        '
        Me.img4.BackColor = System.Drawing.Color.Transparent
        Me.img4.Location = New System.Drawing.Point(730, 3)
        Me.img4.Name = "img4"
        Me.img4.Size = New System.Drawing.Size(69, 66)
        Me.img4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img4.TabIndex = 263
        Me.img4.TabStop = False
        '
        'img3
        '
        Me.img3.BackColor = System.Drawing.Color.Transparent
        Me.img3.Location = New System.Drawing.Point(530, 3)
        Me.img3.Name = "img3"
        Me.img3.Size = New System.Drawing.Size(69, 66)
        Me.img3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img3.TabIndex = 262
        Me.img3.TabStop = False
        '
        'img2
        '
        Me.img2.BackColor = System.Drawing.Color.Transparent
        Me.img2.Location = New System.Drawing.Point(331, 3)
        Me.img2.Name = "img2"
        Me.img2.Size = New System.Drawing.Size(69, 66)
        Me.img2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img2.TabIndex = 261
        Me.img2.TabStop = False
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Location = New System.Drawing.Point(603, 74)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(195, 43)
        Me.ListBox4.TabIndex = 256
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(405, 74)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(195, 43)
        Me.ListBox3.TabIndex = 255
        '
        'puerta4s
        '
        Me.puerta4s.BackColor = System.Drawing.Color.Transparent
        Me.puerta4s.Image = CType(resources.GetObject("puerta4s.Image"), System.Drawing.Image)
        Me.puerta4s.Location = New System.Drawing.Point(643, 130)
        Me.puerta4s.Name = "puerta4s"
        Me.puerta4s.Size = New System.Drawing.Size(100, 19)
        Me.puerta4s.TabIndex = 248
        Me.puerta4s.TabStop = False
        Me.puerta4s.Visible = False
        '
        'puerta4n
        '
        Me.puerta4n.BackColor = System.Drawing.Color.Transparent
        Me.puerta4n.Image = CType(resources.GetObject("puerta4n.Image"), System.Drawing.Image)
        Me.puerta4n.Location = New System.Drawing.Point(643, 130)
        Me.puerta4n.Name = "puerta4n"
        Me.puerta4n.Size = New System.Drawing.Size(100, 19)
        Me.puerta4n.TabIndex = 244
        Me.puerta4n.TabStop = False
        Me.puerta4n.Visible = False
        '
        'puerta3s
        '
        Me.puerta3s.BackColor = System.Drawing.Color.Transparent
        Me.puerta3s.Image = CType(resources.GetObject("puerta3s.Image"), System.Drawing.Image)
        Me.puerta3s.Location = New System.Drawing.Point(444, 131)
        Me.puerta3s.Name = "puerta3s"
        Me.puerta3s.Size = New System.Drawing.Size(100, 19)
        Me.puerta3s.TabIndex = 247
        Me.puerta3s.TabStop = False
        Me.puerta3s.Visible = False
        '
        'puerta4c
        '
        Me.puerta4c.BackColor = System.Drawing.Color.Transparent
        Me.puerta4c.Image = CType(resources.GetObject("puerta4c.Image"), System.Drawing.Image)
        Me.puerta4c.Location = New System.Drawing.Point(642, 130)
        Me.puerta4c.Name = "puerta4c"
        Me.puerta4c.Size = New System.Drawing.Size(100, 19)
        Me.puerta4c.TabIndex = 240
        Me.puerta4c.TabStop = False
        Me.puerta4c.Visible = False
        '
        'puerta4a
        '
        Me.puerta4a.BackColor = System.Drawing.Color.Transparent
        Me.puerta4a.Image = CType(resources.GetObject("puerta4a.Image"), System.Drawing.Image)
        Me.puerta4a.Location = New System.Drawing.Point(642, 129)
        Me.puerta4a.Name = "puerta4a"
        Me.puerta4a.Size = New System.Drawing.Size(100, 19)
        Me.puerta4a.TabIndex = 236
        Me.puerta4a.TabStop = False
        Me.puerta4a.Visible = False
        '
        'puerta2s
        '
        Me.puerta2s.BackColor = System.Drawing.Color.Transparent
        Me.puerta2s.Image = CType(resources.GetObject("puerta2s.Image"), System.Drawing.Image)
        Me.puerta2s.Location = New System.Drawing.Point(244, 130)
        Me.puerta2s.Name = "puerta2s"
        Me.puerta2s.Size = New System.Drawing.Size(100, 19)
        Me.puerta2s.TabIndex = 246
        Me.puerta2s.TabStop = False
        Me.puerta2s.Visible = False
        '
        'puerta3n
        '
        Me.puerta3n.BackColor = System.Drawing.Color.Transparent
        Me.puerta3n.Image = CType(resources.GetObject("puerta3n.Image"), System.Drawing.Image)
        Me.puerta3n.Location = New System.Drawing.Point(444, 130)
        Me.puerta3n.Name = "puerta3n"
        Me.puerta3n.Size = New System.Drawing.Size(100, 19)
        Me.puerta3n.TabIndex = 243
        Me.puerta3n.TabStop = False
        Me.puerta3n.Visible = False
        '
        'usu4
        '
        Me.usu4.AutoSize = True
        Me.usu4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu4.ForeColor = System.Drawing.Color.Black
        Me.usu4.Location = New System.Drawing.Point(654, 116)
        Me.usu4.Name = "usu4"
        Me.usu4.Size = New System.Drawing.Size(45, 13)
        Me.usu4.TabIndex = 252
        Me.usu4.Text = "Inactiva"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 260
        Me.Label1.Text = "Acceso:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(613, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 259
        Me.Label4.Text = "Acceso:"
        '
        'puerta3c
        '
        Me.puerta3c.BackColor = System.Drawing.Color.Transparent
        Me.puerta3c.Image = CType(resources.GetObject("puerta3c.Image"), System.Drawing.Image)
        Me.puerta3c.Location = New System.Drawing.Point(444, 130)
        Me.puerta3c.Name = "puerta3c"
        Me.puerta3c.Size = New System.Drawing.Size(100, 19)
        Me.puerta3c.TabIndex = 239
        Me.puerta3c.TabStop = False
        Me.puerta3c.Visible = False
        '
        'puerta2n
        '
        Me.puerta2n.BackColor = System.Drawing.Color.Transparent
        Me.puerta2n.Image = CType(resources.GetObject("puerta2n.Image"), System.Drawing.Image)
        Me.puerta2n.Location = New System.Drawing.Point(244, 130)
        Me.puerta2n.Name = "puerta2n"
        Me.puerta2n.Size = New System.Drawing.Size(100, 19)
        Me.puerta2n.TabIndex = 242
        Me.puerta2n.TabStop = False
        Me.puerta2n.Visible = False
        '
        'puerta3a
        '
        Me.puerta3a.BackColor = System.Drawing.Color.Transparent
        Me.puerta3a.Image = CType(resources.GetObject("puerta3a.Image"), System.Drawing.Image)
        Me.puerta3a.Location = New System.Drawing.Point(444, 130)
        Me.puerta3a.Name = "puerta3a"
        Me.puerta3a.Size = New System.Drawing.Size(100, 19)
        Me.puerta3a.TabIndex = 235
        Me.puerta3a.TabStop = False
        Me.puerta3a.Visible = False
        '
        'puerta2c
        '
        Me.puerta2c.BackColor = System.Drawing.Color.Transparent
        Me.puerta2c.Image = CType(resources.GetObject("puerta2c.Image"), System.Drawing.Image)
        Me.puerta2c.Location = New System.Drawing.Point(244, 130)
        Me.puerta2c.Name = "puerta2c"
        Me.puerta2c.Size = New System.Drawing.Size(100, 19)
        Me.puerta2c.TabIndex = 238
        Me.puerta2c.TabStop = False
        Me.puerta2c.Visible = False
        '
        'usu3
        '
        Me.usu3.AutoSize = True
        Me.usu3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu3.ForeColor = System.Drawing.Color.Black
        Me.usu3.Location = New System.Drawing.Point(457, 116)
        Me.usu3.Name = "usu3"
        Me.usu3.Size = New System.Drawing.Size(45, 13)
        Me.usu3.TabIndex = 251
        Me.usu3.Text = "Inactiva"
        '
        'puerta1s
        '
        Me.puerta1s.BackColor = System.Drawing.Color.Transparent
        Me.puerta1s.Image = CType(resources.GetObject("puerta1s.Image"), System.Drawing.Image)
        Me.puerta1s.Location = New System.Drawing.Point(44, 130)
        Me.puerta1s.Name = "puerta1s"
        Me.puerta1s.Size = New System.Drawing.Size(100, 19)
        Me.puerta1s.TabIndex = 245
        Me.puerta1s.TabStop = False
        Me.puerta1s.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(415, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 258
        Me.Label3.Text = "Acceso:"
        '
        'puerta2a
        '
        Me.puerta2a.BackColor = System.Drawing.Color.Transparent
        Me.puerta2a.Image = CType(resources.GetObject("puerta2a.Image"), System.Drawing.Image)
        Me.puerta2a.Location = New System.Drawing.Point(244, 129)
        Me.puerta2a.Name = "puerta2a"
        Me.puerta2a.Size = New System.Drawing.Size(100, 19)
        Me.puerta2a.TabIndex = 234
        Me.puerta2a.TabStop = False
        Me.puerta2a.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(7, 74)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(194, 43)
        Me.ListBox1.TabIndex = 253
        '
        'usu1
        '
        Me.usu1.AutoSize = True
        Me.usu1.BackColor = System.Drawing.Color.Transparent
        Me.usu1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu1.ForeColor = System.Drawing.Color.Black
        Me.usu1.Location = New System.Drawing.Point(58, 117)
        Me.usu1.Name = "usu1"
        Me.usu1.Size = New System.Drawing.Size(45, 13)
        Me.usu1.TabIndex = 249
        Me.usu1.Text = "Inactiva"
        '
        'puerta1n
        '
        Me.puerta1n.BackColor = System.Drawing.Color.Transparent
        Me.puerta1n.Image = CType(resources.GetObject("puerta1n.Image"), System.Drawing.Image)
        Me.puerta1n.Location = New System.Drawing.Point(45, 130)
        Me.puerta1n.Name = "puerta1n"
        Me.puerta1n.Size = New System.Drawing.Size(100, 19)
        Me.puerta1n.TabIndex = 241
        Me.puerta1n.TabStop = False
        Me.puerta1n.Visible = False
        '
        'puerta1a
        '
        Me.puerta1a.BackColor = System.Drawing.Color.Transparent
        Me.puerta1a.Image = CType(resources.GetObject("puerta1a.Image"), System.Drawing.Image)
        Me.puerta1a.Location = New System.Drawing.Point(44, 129)
        Me.puerta1a.Name = "puerta1a"
        Me.puerta1a.Size = New System.Drawing.Size(100, 19)
        Me.puerta1a.TabIndex = 233
        Me.puerta1a.TabStop = False
        Me.puerta1a.Visible = False
        '
        'puerta1c
        '
        Me.puerta1c.BackColor = System.Drawing.Color.Transparent
        Me.puerta1c.Image = CType(resources.GetObject("puerta1c.Image"), System.Drawing.Image)
        Me.puerta1c.Location = New System.Drawing.Point(45, 130)
        Me.puerta1c.Name = "puerta1c"
        Me.puerta1c.Size = New System.Drawing.Size(100, 19)
        Me.puerta1c.TabIndex = 237
        Me.puerta1c.TabStop = False
        Me.puerta1c.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(206, 74)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(195, 43)
        Me.ListBox2.TabIndex = 254
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(214, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 257
        Me.Label2.Text = "Acceso:"
        '
        'usu2
        '
        Me.usu2.AutoSize = True
        Me.usu2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu2.ForeColor = System.Drawing.Color.Black
        Me.usu2.Location = New System.Drawing.Point(256, 116)
        Me.usu2.Name = "usu2"
        Me.usu2.Size = New System.Drawing.Size(45, 13)
        Me.usu2.TabIndex = 250
        Me.usu2.Text = "Inactiva"
        '
        'img1
        '
        Me.img1.BackColor = System.Drawing.Color.Transparent
        Me.img1.Location = New System.Drawing.Point(131, 3)
        Me.img1.Name = "img1"
        Me.img1.Size = New System.Drawing.Size(69, 66)
        Me.img1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img1.TabIndex = 232
        Me.img1.TabStop = False
        '
        'Timer7
        '
        Me.Timer7.Interval = 1000
        '
        'Timer8
        '
        Me.Timer8.Interval = 1000
        '
        'Timer9
        '
        Me.Timer9.Interval = 1000
        '
        'Timer10
        '
        Me.Timer10.Interval = 1000
        '
        'Timer11
        '
        Me.Timer11.Interval = 1000
        '
        'Timer12
        '
        Me.Timer12.Interval = 1000
        '
        'Timer13
        '
        Me.Timer13.Interval = 1000
        '
        'Timer14
        '
        Me.Timer14.Interval = 1000
        '
        'Timer15
        '
        Me.Timer15.Interval = 1000
        '
        'ventcontrol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 742)
        Me.Controls.Add(Me.group)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ventcontrol"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Control de Puertas"
        Me.ghutr.ResumeLayout(false)
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        CType(Me.PictureBox3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox5,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.group.ResumeLayout(false)
        Me.group.PerformLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        CType(Me.img10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta10s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta10n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta10c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta10a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta9s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta9n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta8s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta9c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta9a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta7s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta8n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta8c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta7n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta8a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta7c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta6s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta7a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta6n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta6a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta6c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img6,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox4.ResumeLayout(false)
        Me.Panel4.ResumeLayout(false)
        Me.Panel4.PerformLayout
        CType(Me.img15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta15s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta15n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta15c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta15a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta14s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta14n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta13s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta14c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta14a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta12s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta13n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta13c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta12n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta13a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta12c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta11s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta12a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta11n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta11a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Puerta11c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img11,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox5.ResumeLayout(false)
        Me.panel1.ResumeLayout(false)
        Me.panel1.PerformLayout
        CType(Me.img5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta5s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta5n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta5c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta5a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta4s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta4n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta3s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta4c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta4a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta2s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta3n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta3c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta2n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta3a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta2c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta1s,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta2a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta1n,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta1a,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.puerta1c,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.img1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

    End Sub
End Class
