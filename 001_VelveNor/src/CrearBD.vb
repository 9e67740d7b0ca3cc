<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CrearBD
    Inherits System.Windows.Forms.Form

    Private x As Integer, y As Integer

    ''' <summary>
    ''' Controls exist only after InitializeComponent runs, so any code that reads or sets them must
    ''' come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from the finalizer, so managed objects such as
        ' components must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container releases every component registered in it, while the
            ' controls in Me.Controls are released by the base call below.
            components.Dispose()
        End If
        ' The base call still has to run on both paths so the form and its child controls are
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CrearBD))
        Me.pass = New System.Windows.Forms.TextBox()
        Me.serv = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Campo = New System.Windows.Forms.Label()
        Me.Tabla = New System.Windows.Forms.Label()
        Me.porctabla = New System.Windows.Forms.Label()
        Me.porccampo = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pbt = New System.Windows.Forms.ProgressBar()
        Me.PBc = New System.Windows.Forms.ProgressBar()
        Me.consejo = New System.Windows.Forms.Panel()
        Me.consejo_text = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Nbd = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tipo = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.usuario = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.port = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.consejo.SuspendLayout()
        Me.SuspendLayout()
        '
        'pass
        '
        Me.pass.Location = New System.Drawing.Point(135, 123)
        Me.pass.Name = "pass"
        Me.pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pass.Size = New System.Drawing.Size(134, 20)
        Me.pass.TabIndex = 15
        '
        'serv
        '
        Me.serv.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.serv.Location = New System.Drawing.Point(135, 19)
        Me.serv.Name = "serv"
        Me.serv.Size = New System.Drawing.Size(134, 20)
        Me.serv.TabIndex = 14
        Me.serv.Text = "Localhost"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(26, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Password"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(26, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Servidor"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(135, 149)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(273, 39)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "Crear Base de Datos y Memorizar datos de conexión"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(308, 6)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(187, 17)
        Me.CheckBox1.TabIndex = 25
        Me.CheckBox1.Text = "Solo memorizar datos de conexion"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Campo
        '
        Me.Campo.AutoSize = True
        Me.Campo.BackColor = System.Drawing.Color.Transparent
        Me.Campo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo.ForeColor = System.Drawing.Color.Black
        Me.Campo.Location = New System.Drawing.Point(104, 308)
        Me.Campo.Name = "Campo"
        Me.Campo.Size = New System.Drawing.Size(15, 13)
        Me.Campo.TabIndex = 56
        Me.Campo.Text = "--"
        Me.Campo.Visible = False
        '
        'Tabla
        '
        Me.Tabla.AutoSize = True
        Me.Tabla.BackColor = System.Drawing.Color.Transparent
        Me.Tabla.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tabla.ForeColor = System.Drawing.Color.Black
        Me.Tabla.Location = New System.Drawing.Point(104, 272)
        Me.Tabla.Name = "Tabla"
        Me.Tabla.Size = New System.Drawing.Size(15, 13)
        Me.Tabla.TabIndex = 55
        Me.Tabla.Text = "--"
        Me.Tabla.Visible = False
        '
        'porctabla
        '
        Me.porctabla.AutoSize = True
        Me.porctabla.BackColor = System.Drawing.Color.Transparent
        Me.porctabla.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porctabla.ForeColor = System.Drawing.Color.Black
        Me.porctabla.Location = New System.Drawing.Point(473, 272)
        Me.porctabla.Name = "porctabla"
        Me.porctabla.Size = New System.Drawing.Size(13, 13)
        Me.porctabla.TabIndex = 54
        Me.porctabla.Text = "0"
        Me.porctabla.Visible = False
        '
        'porccampo
        '
        Me.porccampo.AutoSize = True
        Me.porccampo.BackColor = System.Drawing.Color.Transparent
        Me.porccampo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porccampo.ForeColor = System.Drawing.Color.Black
        Me.porccampo.Location = New System.Drawing.Point(473, 308)
        Me.porccampo.Name = "porccampo"
        Me.porccampo.Size = New System.Drawing.Size(13, 13)
        Me.porccampo.TabIndex = 53
        Me.porccampo.Text = "0"
        Me.porccampo.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(495, 308)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "%"
        Me.Label7.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(495, 272)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "%"
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(3, 308)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Creando Campo:"
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(3, 272)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Creando Tabla:"
        Me.Label4.Visible = False
        '
        'pbt
        '
        Me.pbt.Location = New System.Drawing.Point(6, 290)
        Me.pbt.Name = "pbt"
        Me.pbt.Size = New System.Drawing.Size(505, 10)
        Me.pbt.TabIndex = 48
        Me.pbt.Visible = False
        '
        'PBc
        '
        Me.PBc.Location = New System.Drawing.Point(6, 324)
        Me.PBc.Name = "PBc"
        Me.PBc.Size = New System.Drawing.Size(505, 10)
        Me.PBc.TabIndex = 47
        Me.PBc.Visible = False
        '
        'consejo
        '
        Me.consejo.BackColor = System.Drawing.Color.White
        Me.consejo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.consejo.Controls.Add(Me.consejo_text)
        Me.consejo.Controls.Add(Me.Label8)
        Me.consejo.Location = New System.Drawing.Point(13, 340)
        Me.consejo.Name = "consejo"
        Me.consejo.Size = New System.Drawing.Size(504, 67)
        Me.consejo.TabIndex = 57
        '
        'consejo_text
        '
        Me.consejo_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.consejo_text.Location = New System.Drawing.Point(3, 21)
        Me.consejo_text.Name = "consejo_text"
        Me.consejo_text.Size = New System.Drawing.Size(496, 41)
        Me.consejo_text.TabIndex = 49
        Me.consejo_text.Text = resources.GetString("consejo_text.Text")
        Me.consejo_text.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(215, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Consejo:"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(135, 219)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(274, 23)
        Me.Button2.TabIndex = 59
        Me.Button2.Text = "Datos de Conexion"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Nbd
        '
        Me.Nbd.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Nbd.Location = New System.Drawing.Point(135, 71)
        Me.Nbd.Name = "Nbd"
        Me.Nbd.Size = New System.Drawing.Size(134, 20)
        Me.Nbd.TabIndex = 61
        Me.Nbd.Text = "BS_PRO2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(26, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Base de Datos"
        '
        'tipo
        '
        Me.tipo.AutoSize = True
        Me.tipo.BackColor = System.Drawing.Color.Transparent
        Me.tipo.Location = New System.Drawing.Point(73, 20)
        Me.tipo.Name = "tipo"
        Me.tipo.Size = New System.Drawing.Size(47, 13)
        Me.tipo.TabIndex = 62
        Me.tipo.Text = "Principal"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(135, 245)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(273, 23)
        Me.Button3.TabIndex = 63
        Me.Button3.Text = "Atras"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'usuario
        '
        Me.usuario.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.usuario.Location = New System.Drawing.Point(135, 97)
        Me.usuario.Name = "usuario"
        Me.usuario.Size = New System.Drawing.Size(104, 20)
        Me.usuario.TabIndex = 71
        Me.usuario.Text = "root"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(26, 100)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 13)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Usuario MySql"
        '
        'port
        '
        Me.port.ForeColor = System.Drawing.Color.Gray
        Me.port.Location = New System.Drawing.Point(135, 45)
        Me.port.Name = "port"
        Me.port.Size = New System.Drawing.Size(33, 20)
        Me.port.TabIndex = 69
        Me.port.Text = "3306"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(26, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 68
        Me.Label12.Text = "Puerto"
        '
        'CrearBD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(529, 414)
        Me.Controls.Add(Me.usuario)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.port)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.tipo)
        Me.Controls.Add(Me.Nbd)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.consejo)
        Me.Controls.Add(Me.Campo)
        Me.Controls.Add(Me.Tabla)
        Me.Controls.Add(Me.porctabla)
        Me.Controls.Add(Me.porccampo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.pbt)
        Me.Controls.Add(Me.PBc)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.pass)
        Me.Controls.Add(Me.serv)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "CrearBD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Crear Base de Datos"
        Me.consejo.ResumeLayout(False)
        Me.consejo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Handles clauses bind through these WithEvents fields, so renaming a control here means
    ''' renaming it in those clauses too.
    ''' </summary>
    Friend WithEvents pass As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Starts as "Localhost" in a dimmed color, so reading it without an edit yields that default.
    ''' </summary>
    Friend WithEvents serv As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The caption promises both creating the database and storing connection data, while
    ''' CheckBox1's caption offers storing only.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Unchecked by default, so the full create path is what Button1's caption describes out of the
    ''' box.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The progress labels and bars start hidden, so code that reports progress must make them
    ''' visible first.
    ''' </summary>
    Friend WithEvents Campo As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows "--" until code writes a table name.
    ''' </summary>
    Friend WithEvents Tabla As System.Windows.Forms.Label
    ''' <summary>
    ''' Starts at "0" and sits on the table row at y 272, with Label6 and the pbt bar below it.
    ''' </summary>
    Friend WithEvents porctabla As System.Windows.Forms.Label
    ''' <summary>
    ''' Mirrors porctabla on the field row at y 308, paired with Label7 and PBc.
    ''' </summary>
    Friend WithEvents porccampo As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
