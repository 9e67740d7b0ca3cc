<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ult_Acceso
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ult_Acceso))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TIPO1 = New System.Windows.Forms.Label
        Me.FECHA1 = New System.Windows.Forms.Label
        Me.T1 = New System.Windows.Forms.Label
        Me.DATOS1 = New System.Windows.Forms.Label
        Me.USU1 = New System.Windows.Forms.Label
        Me.FOTO1 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TIPO2 = New System.Windows.Forms.Label
        Me.FECHA2 = New System.Windows.Forms.Label
        Me.T2 = New System.Windows.Forms.Label
        Me.DATOS2 = New System.Windows.Forms.Label
        Me.USU2 = New System.Windows.Forms.Label
        Me.FOTO2 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TIPO3 = New System.Windows.Forms.Label
        Me.FECHA3 = New System.Windows.Forms.Label
        Me.T3 = New System.Windows.Forms.Label
        Me.DATOS3 = New System.Windows.Forms.Label
        Me.USU3 = New System.Windows.Forms.Label
        Me.FOTO3 = New System.Windows.Forms.PictureBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TIPO4 = New System.Windows.Forms.Label
        Me.FECHA4 = New System.Windows.Forms.Label
        Me.T4 = New System.Windows.Forms.Label
        Me.DATOS4 = New System.Windows.Forms.Label
        Me.USU4 = New System.Windows.Forms.Label
        Me.FOTO4 = New System.Windows.Forms.PictureBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.TIPO5 = New System.Windows.Forms.Label
        Me.FECHA5 = New System.Windows.Forms.Label
        Me.T5 = New System.Windows.Forms.Label
        Me.DATOS5 = New System.Windows.Forms.Label
        Me.USU5 = New System.Windows.Forms.Label
        Me.FOTO5 = New System.Windows.Forms.PictureBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.tipo_e = New System.Windows.Forms.Label
        Me.fecha_E = New System.Windows.Forms.Label
        Me.t_e = New System.Windows.Forms.Label
        Me.datos_e = New System.Windows.Forms.Label
        Me.usu_e = New System.Windows.Forms.Label
        Me.foto_e = New System.Windows.Forms.PictureBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.e_i = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.e_t = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.af_act = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.af_max = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.FOTO1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.FOTO2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.FOTO3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.FOTO4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.FOTO5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.foto_e, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TIPO1)
        Me.Panel1.Controls.Add(Me.FECHA1)
        Me.Panel1.Controls.Add(Me.T1)
        Me.Panel1.Controls.Add(Me.DATOS1)
        Me.Panel1.Controls.Add(Me.USU1)
        Me.Panel1.Controls.Add(Me.FOTO1)
        Me.Panel1.Location = New System.Drawing.Point(0, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(282, 142)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Visible = False
        '
        'TIPO1
        '
        Me.TIPO1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIPO1.ForeColor = System.Drawing.Color.Black
        Me.TIPO1.Location = New System.Drawing.Point(112, 3)
        Me.TIPO1.Name = "TIPO1"
        Me.TIPO1.Size = New System.Drawing.Size(54, 13)
        Me.TIPO1.TabIndex = 294
        Me.TIPO1.Text = "Sin Datos"
        Me.TIPO1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FECHA1
        '
        Me.FECHA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECHA1.ForeColor = System.Drawing.Color.Black
        Me.FECHA1.Location = New System.Drawing.Point(7, 87)
        Me.FECHA1.Name = "FECHA1"
        Me.FECHA1.Size = New System.Drawing.Size(157, 13)
        Me.FECHA1.TabIndex = 293
        Me.FECHA1.Text = "Sin datos"
        Me.FECHA1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T1
        '
        Me.T1.AutoSize = True
        Me.T1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T1.ForeColor = System.Drawing.Color.Black
        Me.T1.Location = New System.Drawing.Point(7, 3)
        Me.T1.Name = "T1"
        Me.T1.Size = New System.Drawing.Size(51, 13)
        Me.T1.TabIndex = 292
        Me.T1.Text = "Sin datos"
        '
        'DATOS1
        '
        Me.DATOS1.BackColor = System.Drawing.Color.Transparent
        Me.DATOS1.ForeColor = System.Drawing.Color.Black
        Me.DATOS1.Location = New System.Drawing.Point(4, 109)
        Me.DATOS1.Name = "DATOS1"
        Me.DATOS1.Size = New System.Drawing.Size(272, 27)
        Me.DATOS1.TabIndex = 291
        Me.DATOS1.Text = "Sin Datos"
        Me.DATOS1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USU1
        '
        Me.USU1.BackColor = System.Drawing.Color.Transparent
        Me.USU1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USU1.ForeColor = System.Drawing.Color.Black
        Me.USU1.Location = New System.Drawing.Point(4, 24)
        Me.USU1.Name = "USU1"
        Me.USU1.Size = New System.Drawing.Size(162, 42)
        Me.USU1.TabIndex = 290
        Me.USU1.Text = "Sin Datos"
        Me.USU1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FOTO1
        '
        Me.FOTO1.BackColor = System.Drawing.Color.Transparent
        Me.FOTO1.Location = New System.Drawing.Point(177, 3)
        Me.FOTO1.Name = "FOTO1"
        Me.FOTO1.Size = New System.Drawing.Size(100, 100)
        Me.FOTO1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FOTO1.TabIndex = 289
        Me.FOTO1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.TIPO2)
        Me.Panel2.Controls.Add(Me.FECHA2)
        Me.Panel2.Controls.Add(Me.T2)
        Me.Panel2.Controls.Add(Me.DATOS2)
        Me.Panel2.Controls.Add(Me.USU2)
        Me.Panel2.Controls.Add(Me.FOTO2)
        Me.Panel2.Location = New System.Drawing.Point(0, 183)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(282, 142)
        Me.Panel2.TabIndex = 1
        Me.Panel2.Visible = False
        '
        'TIPO2
        '
        Me.TIPO2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIPO2.ForeColor = System.Drawing.Color.Black
        Me.TIPO2.Location = New System.Drawing.Point(117, 3)
        Me.TIPO2.Name = "TIPO2"
        Me.TIPO2.Size = New System.Drawing.Size(54, 13)
        Me.TIPO2.TabIndex = 294
        Me.TIPO2.Text = "Sin Datos"
        Me.TIPO2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FECHA2
        '
        Me.FECHA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECHA2.ForeColor = System.Drawing.Color.Black
        Me.FECHA2.Location = New System.Drawing.Point(7, 87)
        Me.FECHA2.Name = "FECHA2"
        Me.FECHA2.Size = New System.Drawing.Size(157, 13)
        Me.FECHA2.TabIndex = 293
        Me.FECHA2.Text = "Sin datos"
        Me.FECHA2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T2
        '
        Me.T2.AutoSize = True
        Me.T2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T2.ForeColor = System.Drawing.Color.Black
        Me.T2.Location = New System.Drawing.Point(7, 3)
        Me.T2.Name = "T2"
        Me.T2.Size = New System.Drawing.Size(51, 13)
        Me.T2.TabIndex = 292
        Me.T2.Text = "Sin datos"
        '
        'DATOS2
        '
        Me.DATOS2.BackColor = System.Drawing.Color.Transparent
        Me.DATOS2.ForeColor = System.Drawing.Color.Black
        Me.DATOS2.Location = New System.Drawing.Point(4, 109)
        Me.DATOS2.Name = "DATOS2"
        Me.DATOS2.Size = New System.Drawing.Size(272, 27)
        Me.DATOS2.TabIndex = 291
        Me.DATOS2.Text = "Sin Datos"
        Me.DATOS2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USU2
        '
        Me.USU2.BackColor = System.Drawing.Color.Transparent
        Me.USU2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USU2.ForeColor = System.Drawing.Color.Black
        Me.USU2.Location = New System.Drawing.Point(4, 24)
        Me.USU2.Name = "USU2"
        Me.USU2.Size = New System.Drawing.Size(162, 42)
        Me.USU2.TabIndex = 290
        Me.USU2.Text = "Sin Datos"
        Me.USU2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FOTO2
        '
        Me.FOTO2.BackColor = System.Drawing.Color.Transparent
        Me.FOTO2.Location = New System.Drawing.Point(177, 3)
        Me.FOTO2.Name = "FOTO2"
        Me.FOTO2.Size = New System.Drawing.Size(100, 100)
        Me.FOTO2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FOTO2.TabIndex = 289
        Me.FOTO2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.TIPO3)
        Me.Panel3.Controls.Add(Me.FECHA3)
        Me.Panel3.Controls.Add(Me.T3)
        Me.Panel3.Controls.Add(Me.DATOS3)
        Me.Panel3.Controls.Add(Me.USU3)
        Me.Panel3.Controls.Add(Me.FOTO3)
        Me.Panel3.Location = New System.Drawing.Point(0, 327)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(282, 142)
        Me.Panel3.TabIndex = 2
        Me.Panel3.Visible = False
        '
        'TIPO3
        '
        Me.TIPO3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIPO3.ForeColor = System.Drawing.Color.Black
        Me.TIPO3.Location = New System.Drawing.Point(117, 3)
        Me.TIPO3.Name = "TIPO3"
        Me.TIPO3.Size = New System.Drawing.Size(54, 13)
        Me.TIPO3.TabIndex = 294
        Me.TIPO3.Text = "Sin Datos"
        Me.TIPO3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FECHA3
        '
        Me.FECHA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECHA3.ForeColor = System.Drawing.Color.Black
        Me.FECHA3.Location = New System.Drawing.Point(7, 87)
        Me.FECHA3.Name = "FECHA3"
        Me.FECHA3.Size = New System.Drawing.Size(157, 13)
        Me.FECHA3.TabIndex = 293
        Me.FECHA3.Text = "Sin datos"
        Me.FECHA3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T3
        '
        Me.T3.AutoSize = True
        Me.T3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T3.ForeColor = System.Drawing.Color.Black
        Me.T3.Location = New System.Drawing.Point(7, 3)
        Me.T3.Name = "T3"
        Me.T3.Size = New System.Drawing.Size(51, 13)
        Me.T3.TabIndex = 292
        Me.T3.Text = "Sin datos"
        '
        'DATOS3
        '
        Me.DATOS3.BackColor = System.Drawing.Color.Transparent
        Me.DATOS3.ForeColor = System.Drawing.Color.Black
        Me.DATOS3.Location = New System.Drawing.Point(4, 109)
        Me.DATOS3.Name = "DATOS3"
        Me.DATOS3.Size = New System.Drawing.Size(272, 27)
        Me.DATOS3.TabIndex = 291
        Me.DATOS3.Text = "Sin Datos"
        Me.DATOS3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USU3
        '
        Me.USU3.BackColor = System.Drawing.Color.Transparent
        Me.USU3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USU3.ForeColor = System.Drawing.Color.Black
        Me.USU3.Location = New System.Drawing.Point(4, 24)
        Me.USU3.Name = "USU3"
        Me.USU3.Size = New System.Drawing.Size(162, 42)
        Me.USU3.TabIndex = 290
        Me.USU3.Text = "Sin Datos"
        Me.USU3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FOTO3
        '
        Me.FOTO3.BackColor = System.Drawing.Color.Transparent
        Me.FOTO3.Location = New System.Drawing.Point(177, 3)
        Me.FOTO3.Name = "FOTO3"
        Me.FOTO3.Size = New System.Drawing.Size(100, 100)
        Me.FOTO3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FOTO3.TabIndex = 289
        Me.FOTO3.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.TIPO4)
        Me.Panel4.Controls.Add(Me.FECHA4)
        Me.Panel4.Controls.Add(Me.T4)
        Me.Panel4.Controls.Add(Me.DATOS4)
        Me.Panel4.Controls.Add(Me.USU4)
        Me.Panel4.Controls.Add(Me.FOTO4)
        Me.Panel4.Location = New System.Drawing.Point(0, 471)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(282, 142)
        Me.Panel4.TabIndex = 3
        Me.Panel4.Visible = False
        '
        'TIPO4
        '
        Me.TIPO4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIPO4.ForeColor = System.Drawing.Color.Black
        Me.TIPO4.Location = New System.Drawing.Point(117, 3)
        Me.TIPO4.Name = "TIPO4"
        Me.TIPO4.Size = New System.Drawing.Size(54, 13)
        Me.TIPO4.TabIndex = 290
        Me.TIPO4.Text = "Sin Datos"
        Me.TIPO4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FECHA4
        '
        Me.FECHA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECHA4.ForeColor = System.Drawing.Color.Black
        Me.FECHA4.Location = New System.Drawing.Point(7, 87)
        Me.FECHA4.Name = "FECHA4"
        Me.FECHA4.Size = New System.Drawing.Size(157, 13)
        Me.FECHA4.TabIndex = 288
        Me.FECHA4.Text = "Sin datos"
        Me.FECHA4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T4
        '
        Me.T4.AutoSize = True
        Me.T4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T4.ForeColor = System.Drawing.Color.Black
        Me.T4.Location = New System.Drawing.Point(7, 3)
        Me.T4.Name = "T4"
        Me.T4.Size = New System.Drawing.Size(51, 13)
        Me.T4.TabIndex = 287
        Me.T4.Text = "Sin datos"
        '
        'DATOS4
        '
        Me.DATOS4.BackColor = System.Drawing.Color.Transparent
        Me.DATOS4.ForeColor = System.Drawing.Color.Black
        Me.DATOS4.Location = New System.Drawing.Point(4, 109)
        Me.DATOS4.Name = "DATOS4"
        Me.DATOS4.Size = New System.Drawing.Size(272, 27)
        Me.DATOS4.TabIndex = 286
        Me.DATOS4.Text = "Sin Datos"
        Me.DATOS4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USU4
        '
        Me.USU4.BackColor = System.Drawing.Color.Transparent
        Me.USU4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USU4.ForeColor = System.Drawing.Color.Black
        Me.USU4.Location = New System.Drawing.Point(4, 24)
        Me.USU4.Name = "USU4"
        Me.USU4.Size = New System.Drawing.Size(162, 42)
        Me.USU4.TabIndex = 285
        Me.USU4.Text = "Sin Datos"
        Me.USU4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FOTO4
        '
        Me.FOTO4.BackColor = System.Drawing.Color.Transparent
        Me.FOTO4.Location = New System.Drawing.Point(177, 3)
        Me.FOTO4.Name = "FOTO4"
        Me.FOTO4.Size = New System.Drawing.Size(100, 100)
        Me.FOTO4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FOTO4.TabIndex = 284
        Me.FOTO4.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.TIPO5)
        Me.Panel5.Controls.Add(Me.FECHA5)
        Me.Panel5.Controls.Add(Me.T5)
        Me.Panel5.Controls.Add(Me.DATOS5)
        Me.Panel5.Controls.Add(Me.USU5)
        Me.Panel5.Controls.Add(Me.FOTO5)
        Me.Panel5.Location = New System.Drawing.Point(0, 615)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(282, 142)
        Me.Panel5.TabIndex = 3
        Me.Panel5.Visible = False
        '
        'TIPO5
        '
        Me.TIPO5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIPO5.ForeColor = System.Drawing.Color.Black
        Me.TIPO5.Location = New System.Drawing.Point(117, 3)
        Me.TIPO5.Name = "TIPO5"
        Me.TIPO5.Size = New System.Drawing.Size(54, 13)
        Me.TIPO5.TabIndex = 289
        Me.TIPO5.Text = "Sin Datos"
        Me.TIPO5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FECHA5
        '
        Me.FECHA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECHA5.ForeColor = System.Drawing.Color.Black
        Me.FECHA5.Location = New System.Drawing.Point(7, 87)
        Me.FECHA5.Name = "FECHA5"
        Me.FECHA5.Size = New System.Drawing.Size(157, 13)
        Me.FECHA5.TabIndex = 288
        Me.FECHA5.Text = "Sin Datos"
        Me.FECHA5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T5
        '
        Me.T5.AutoSize = True
        Me.T5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T5.ForeColor = System.Drawing.Color.Black
        Me.T5.Location = New System.Drawing.Point(7, 3)
        Me.T5.Name = "T5"
        Me.T5.Size = New System.Drawing.Size(53, 13)
        Me.T5.TabIndex = 287
        Me.T5.Text = "Sin Datos"
        '
        'DATOS5
        '
        Me.DATOS5.BackColor = System.Drawing.Color.Transparent
        Me.DATOS5.ForeColor = System.Drawing.Color.Black
        Me.DATOS5.Location = New System.Drawing.Point(4, 109)
        Me.DATOS5.Name = "DATOS5"
        Me.DATOS5.Size = New System.Drawing.Size(272, 27)
        Me.DATOS5.TabIndex = 286
        Me.DATOS5.Text = "Sin Datos"
        Me.DATOS5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'USU5
        '
        Me.USU5.BackColor = System.Drawing.Color.Transparent
        Me.USU5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USU5.ForeColor = System.Drawing.Color.Black
        Me.USU5.Location = New System.Drawing.Point(4, 24)
        Me.USU5.Name = "USU5"
        Me.USU5.Size = New System.Drawing.Size(162, 42)
        Me.USU5.TabIndex = 285
        Me.USU5.Text = "Sin Datos"
        Me.USU5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FOTO5
        '
        Me.FOTO5.BackColor = System.Drawing.Color.Transparent
        Me.FOTO5.Location = New System.Drawing.Point(177, 3)
        Me.FOTO5.Name = "FOTO5"
        Me.FOTO5.Size = New System.Drawing.Size(100, 100)
        Me.FOTO5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FOTO5.TabIndex = 284
        Me.FOTO5.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Lavender
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.PictureBox6)
        Me.Panel6.Location = New System.Drawing.Point(283, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(18, 18)
        Me.Panel6.TabIndex = 4
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 295
        Me.PictureBox6.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Lavender
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.PictureBox7)
        Me.Panel7.Location = New System.Drawing.Point(283, 19)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(18, 18)
        Me.Panel7.TabIndex = 5
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(14, 14)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 296
        Me.PictureBox7.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(283, 61)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(29, 27)
        Me.Panel8.TabIndex = 6
        Me.Panel8.Visible = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.tipo_e)
        Me.Panel9.Controls.Add(Me.fecha_E)
        Me.Panel9.Controls.Add(Me.t_e)
        Me.Panel9.Controls.Add(Me.datos_e)
        Me.Panel9.Controls.Add(Me.usu_e)
        Me.Panel9.Controls.Add(Me.foto_e)
        Me.Panel9.Location = New System.Drawing.Point(298, 259)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(290, 149)
        Me.Panel9.TabIndex = 7
        Me.Panel9.Visible = False
        '
        'tipo_e
        '
        Me.tipo_e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipo_e.ForeColor = System.Drawing.Color.Black
        Me.tipo_e.Location = New System.Drawing.Point(121, 7)
        Me.tipo_e.Name = "tipo_e"
        Me.tipo_e.Size = New System.Drawing.Size(54, 13)
        Me.tipo_e.TabIndex = 294
        Me.tipo_e.Text = "Sin Datos"
        Me.tipo_e.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tipo_e.Visible = False
        '
        'fecha_E
        '
        Me.fecha_E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha_E.ForeColor = System.Drawing.Color.Black
        Me.fecha_E.Location = New System.Drawing.Point(11, 91)
        Me.fecha_E.Name = "fecha_E"
        Me.fecha_E.Size = New System.Drawing.Size(157, 13)
        Me.fecha_E.TabIndex = 293
        Me.fecha_E.Text = "Sin datos"
        Me.fecha_E.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        't_e
        '
        Me.t_e.AutoSize = True
        Me.t_e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_e.ForeColor = System.Drawing.Color.Black
        Me.t_e.Location = New System.Drawing.Point(11, 7)
        Me.t_e.Name = "t_e"
        Me.t_e.Size = New System.Drawing.Size(51, 13)
        Me.t_e.TabIndex = 292
        Me.t_e.Text = "Sin datos"
        '
        'datos_e
        '
        Me.datos_e.BackColor = System.Drawing.Color.Transparent
        Me.datos_e.ForeColor = System.Drawing.Color.Black
        Me.datos_e.Location = New System.Drawing.Point(8, 113)
        Me.datos_e.Name = "datos_e"
        Me.datos_e.Size = New System.Drawing.Size(272, 27)
        Me.datos_e.TabIndex = 291
        Me.datos_e.Text = "Sin Datos"
        Me.datos_e.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'usu_e
        '
        Me.usu_e.BackColor = System.Drawing.Color.Transparent
        Me.usu_e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usu_e.ForeColor = System.Drawing.Color.Black
        Me.usu_e.Location = New System.Drawing.Point(8, 28)
        Me.usu_e.Name = "usu_e"
        Me.usu_e.Size = New System.Drawing.Size(162, 42)
        Me.usu_e.TabIndex = 290
        Me.usu_e.Text = "Sin Datos"
        Me.usu_e.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'foto_e
        '
        Me.foto_e.BackColor = System.Drawing.Color.Transparent
        Me.foto_e.Location = New System.Drawing.Point(181, 7)
        Me.foto_e.Name = "foto_e"
        Me.foto_e.Size = New System.Drawing.Size(100, 100)
        Me.foto_e.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.foto_e.TabIndex = 289
        Me.foto_e.TabStop = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.e_i)
        Me.Panel10.Controls.Add(Me.Label6)
        Me.Panel10.Controls.Add(Me.e_t)
        Me.Panel10.Controls.Add(Me.Label8)
        Me.Panel10.Controls.Add(Me.af_act)
        Me.Panel10.Controls.Add(Me.Label4)
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Controls.Add(Me.af_max)
        Me.Panel10.Controls.Add(Me.Label1)
        Me.Panel10.Location = New System.Drawing.Point(0, 1)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(282, 36)
        Me.Panel10.TabIndex = 8
        '
        'e_i
        '
        Me.e_i.AutoSize = True
        Me.e_i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.e_i.ForeColor = System.Drawing.Color.White
        Me.e_i.Location = New System.Drawing.Point(210, 19)
        Me.e_i.Name = "e_i"
        Me.e_i.Size = New System.Drawing.Size(13, 13)
        Me.e_i.TabIndex = 302
        Me.e_i.Text = "0"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(125, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 301
        Me.Label6.Text = "E. Incidencia:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'e_t
        '
        Me.e_t.AutoSize = True
        Me.e_t.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.e_t.ForeColor = System.Drawing.Color.White
        Me.e_t.Location = New System.Drawing.Point(88, 19)
        Me.e_t.Name = "e_t"
        Me.e_t.Size = New System.Drawing.Size(13, 13)
        Me.e_t.TabIndex = 300
        Me.e_t.Text = "0"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(0, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 17)
        Me.Label8.TabIndex = 299
        Me.Label8.Text = "E. Trabajando:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'af_act
        '
        Me.af_act.AutoSize = True
        Me.af_act.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.af_act.ForeColor = System.Drawing.Color.White
        Me.af_act.Location = New System.Drawing.Point(210, 2)
        Me.af_act.Name = "af_act"
        Me.af_act.Size = New System.Drawing.Size(13, 13)
        Me.af_act.TabIndex = 298
        Me.af_act.Text = "0"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(125, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 17)
        Me.Label4.TabIndex = 297
        Me.Label4.Text = "Aforo Actual:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Green
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(258, 1)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(21, 32)
        Me.Panel11.TabIndex = 9
        '
        'af_max
        '
        Me.af_max.AutoSize = True
        Me.af_max.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.af_max.ForeColor = System.Drawing.Color.White
        Me.af_max.Location = New System.Drawing.Point(88, 2)
        Me.af_max.Name = "af_max"
        Me.af_max.Size = New System.Drawing.Size(13, 13)
        Me.af_max.TabIndex = 295
        Me.af_max.Text = "0"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 17)
        Me.Label1.TabIndex = 291
        Me.Label1.Text = "Aforo Maximo:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'ult_Acceso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(611, 761)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(2, 2)
        Me.Name = "ult_Acceso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ultimos Registros"
        Me.TransparencyKey = System.Drawing.Color.DimGray
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.FOTO1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.FOTO2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.FOTO3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.FOTO4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.FOTO5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.foto_e, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TIPO1 As System.Windows.Forms.Label
    Friend WithEvents FECHA1 As System.Windows.Forms.Label
    Friend WithEvents T1 As System.Windows.Forms.Label
    Friend WithEvents USU1 As System.Windows.Forms.Label
    Friend WithEvents FOTO1 As System.Windows.Forms.PictureBox
    Friend WithEvents TIPO2 As System.Windows.Forms.Label
    Friend WithEvents FECHA2 As System.Windows.Forms.Label
    Friend WithEvents T2 As System.Windows.Forms.Label
    Friend WithEvents DATOS2 As System.Windows.Forms.Label
    Friend WithEvents USU2 As System.Windows.Forms.Label
    Friend WithEvents FOTO2 As System.Windows.Forms.PictureBox
    Friend WithEvents TIPO3 As System.Windows.Forms.Label
    Friend WithEvents FECHA3 As System.Windows.Forms.Label
    Friend WithEvents T3 As System.Windows.Forms.Label
    Friend WithEvents DATOS3 As System.Windows.Forms.Label
    Friend WithEvents USU3 As System.Windows.Forms.Label
    Friend WithEvents FOTO3 As System.Windows.Forms.PictureBox
    Friend WithEvents TIPO4 As System.Windows.Forms.Label
    Friend WithEvents FECHA4 As System.Windows.Forms.Label
    Friend WithEvents T4 As System.Windows.Forms.Label
    Friend WithEvents DATOS4 As System.Windows.Forms.Label
    Friend WithEvents USU4 As System.Windows.Forms.Label
    Friend WithEvents FOTO4 As System.Windows.Forms.PictureBox
    Friend WithEvents TIPO5 As System.Windows.Forms.Label
    Friend WithEvents FECHA5 As System.Windows.Forms.Label
    Friend WithEvents T5 As System.Windows.Forms.Label
    Friend WithEvents DATOS5 As System.Windows.Forms.Label
    Friend WithEvents USU5 As System.Windows.Forms.Label
    Friend WithEvents FOTO5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents tipo_e As System.Windows.Forms.Label
    Friend WithEvents fecha_E As System.Windows.Forms.Label
    Friend WithEvents t_e As System.Windows.Forms.Label
    Friend WithEvents datos_e As System.Windows.Forms.Label
    Friend WithEvents usu_e As System.Windows.Forms.Label
    Friend WithEvents foto_e As System.Windows.Forms.PictureBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents af_act As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents af_max As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents e_i As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents e_t As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents DATOS1 As System.Windows.Forms.Label
End Class
