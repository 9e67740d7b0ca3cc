<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class adap_22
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(adap_22))
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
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
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Controls.Add(Me.GroupBox9)
        Me.GroupBox7.Controls.Add(Me.CheckBox4)
        Me.GroupBox7.Location = New System.Drawing.Point(86, 106)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(302, 409)
        Me.GroupBox7.TabIndex = 63
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Opciones visibles en menú"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.v_ct)
        Me.GroupBox8.Controls.Add(Me.v_lt)
        Me.GroupBox8.Controls.Add(Me.v_va)
        Me.GroupBox8.Controls.Add(Me.v_rc)
        Me.GroupBox8.Controls.Add(Me.v_os)
        Me.GroupBox8.Controls.Add(Me.v_fa)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 236)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(287, 169)
        Me.GroupBox8.TabIndex = 72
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
        Me.GroupBox9.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(287, 186)
        Me.GroupBox9.TabIndex = 71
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
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.CheckBox4.Location = New System.Drawing.Point(12, 213)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(180, 17)
        Me.CheckBox4.TabIndex = 36
        Me.CheckBox4.Text = "Usar Opciones gestion deportiva"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(163, 537)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(131, 25)
        Me.Button1.TabIndex = 64
        Me.Button1.Text = "Listo"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(9, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(436, 84)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'adap_22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(452, 574)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "adap_22"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adaptacion a version 2.2"
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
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
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
