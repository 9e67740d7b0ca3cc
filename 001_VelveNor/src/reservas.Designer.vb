<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class reservas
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fechareservas = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.datagrid2 = New System.Windows.Forms.DataGridView()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.que = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cod_cliente = New System.Windows.Forms.TextBox()
        Me.nombre = New System.Windows.Forms.TextBox()
        Me.apellidos = New System.Windows.Forms.TextBox()
        Me.telefono = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fechalistados1 = New System.Windows.Forms.TextBox()
        Me.hora = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.comensales = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.comentarios = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        CType(Me.datagrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.Label1)
        Me.panel1.Controls.Add(Me.fechareservas)
        Me.panel1.Controls.Add(Me.ComboBox1)
        Me.panel1.Controls.Add(Me.Button1)
        Me.panel1.Controls.Add(Me.datagrid2)
        Me.panel1.Controls.Add(Me.ComboBox4)
        Me.panel1.Controls.Add(Me.ComboBox5)
        Me.panel1.Controls.Add(Me.Button6)
        Me.panel1.Controls.Add(Me.Button5)
        Me.panel1.Location = New System.Drawing.Point(0, 0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(760, 520)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.Text = "Fecha"
        Me.Label1.AutoSize = False
        '
        'fechareservas
        '
        Me.fechareservas.Location = New System.Drawing.Point(60, 10)
        Me.fechareservas.Name = "fechareservas"
        Me.fechareservas.Size = New System.Drawing.Size(90, 20)
        Me.fechareservas.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(160, 10)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(370, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 25)
        Me.Button1.Text = "Buscar"
        '
        'datagrid2
        '
        Me.datagrid2.Location = New System.Drawing.Point(10, 40)
        Me.datagrid2.Name = "datagrid2"
        Me.datagrid2.Size = New System.Drawing.Size(740, 380)
        Me.datagrid2.ReadOnly = True
        Me.datagrid2.AllowUserToAddRows = False
        Me.datagrid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(10, 430)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(220, 430)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(250, 21)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(480, 428)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120, 25)
        Me.Button6.Text = "Cambiar Sala"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(630, 470)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(120, 40)
        Me.Button5.Text = "Cerrar"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.que)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.DataGrid1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.cod_cliente)
        Me.Panel2.Controls.Add(Me.nombre)
        Me.Panel2.Controls.Add(Me.apellidos)
        Me.Panel2.Controls.Add(Me.telefono)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.ComboBox3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.fechalistados1)
        Me.Panel2.Controls.Add(Me.hora)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.comensales)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.comentarios)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(760, 520)
        '
        'que
        '
        Me.que.Location = New System.Drawing.Point(10, 10)
        Me.que.Name = "que"
        Me.que.Size = New System.Drawing.Size(200, 20)
        Me.que.Text = ""
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(220, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 25)
        Me.Button2.Text = "Buscar Cliente"
        '
        'DataGrid1
        '
        Me.DataGrid1.Location = New System.Drawing.Point(10, 40)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(740, 150)
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 203)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.Text = "Cliente"
        Me.Label2.AutoSize = False
        '
        'cod_cliente
        '
        Me.cod_cliente.Location = New System.Drawing.Point(100, 200)
        Me.cod_cliente.Name = "cod_cliente"
        Me.cod_cliente.Size = New System.Drawing.Size(60, 20)
        Me.cod_cliente.Text = ""
        Me.cod_cliente.ReadOnly = True
        '
        'nombre
        '
        Me.nombre.Location = New System.Drawing.Point(170, 200)
        Me.nombre.Name = "nombre"
        Me.nombre.Size = New System.Drawing.Size(150, 20)
        Me.nombre.Text = ""
        '
        'apellidos
        '
        Me.apellidos.Location = New System.Drawing.Point(330, 200)
        Me.apellidos.Name = "apellidos"
        Me.apellidos.Size = New System.Drawing.Size(200, 20)
        Me.apellidos.Text = ""
        '
        'telefono
        '
        Me.telefono.Location = New System.Drawing.Point(540, 200)
        Me.telefono.Name = "telefono"
        Me.telefono.Size = New System.Drawing.Size(120, 20)
        Me.telefono.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 233)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.Text = "Pabellon / Sala"
        Me.Label3.AutoSize = False
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(100, 230)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(310, 230)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(300, 21)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 263)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.Text = "Fecha / Hora"
        Me.Label4.AutoSize = False
        '
        'fechalistados1
        '
        Me.fechalistados1.Location = New System.Drawing.Point(100, 260)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Size = New System.Drawing.Size(90, 20)
        Me.fechalistados1.Text = ""
        '
        'hora
        '
        Me.hora.Location = New System.Drawing.Point(200, 260)
        Me.hora.Name = "hora"
        Me.hora.Size = New System.Drawing.Size(60, 20)
        Me.hora.Text = "14:00"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(270, 263)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 20)
        Me.Label14.Text = ""
        Me.Label14.AutoSize = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 293)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.Text = "Comensales"
        Me.Label5.AutoSize = False
        '
        'comensales
        '
        Me.comensales.Location = New System.Drawing.Point(100, 290)
        Me.comensales.Name = "comensales"
        Me.comensales.Size = New System.Drawing.Size(60, 20)
        Me.comensales.Text = "2"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 323)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.Text = "Comentarios"
        Me.Label6.AutoSize = False
        '
        'comentarios
        '
        Me.comentarios.Location = New System.Drawing.Point(100, 320)
        Me.comentarios.Name = "comentarios"
        Me.comentarios.Size = New System.Drawing.Size(510, 20)
        Me.comentarios.Text = ""
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(100, 360)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 40)
        Me.Button3.Text = "Comprobar"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(230, 360)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 40)
        Me.Button4.Text = "Reservar"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(630, 470)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(120, 40)
        Me.Button7.Text = "Cerrar"
        '
        'reservas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 520)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panel1)
        Me.Name = "reservas"
        Me.Text = "Reservas"
        CType(Me.datagrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fechareservas As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents datagrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents que As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cod_cliente As System.Windows.Forms.TextBox
    Friend WithEvents nombre As System.Windows.Forms.TextBox
    Friend WithEvents apellidos As System.Windows.Forms.TextBox
    Friend WithEvents telefono As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents hora As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents comensales As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents comentarios As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
End Class
