<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tipos_de_cursos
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
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cod = New System.Windows.Forms.TextBox()
        Me.descripcion = New System.Windows.Forms.TextBox()
        Me.precio = New System.Windows.Forms.TextBox()
        Me.dias = New System.Windows.Forms.TextBox()
        Me.activa_permiso = New System.Windows.Forms.CheckBox()
        Me.puerta = New System.Windows.Forms.TextBox()
        Me.puerta_2 = New System.Windows.Forms.TextBox()
        Me.hz1 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Calendario_az1 = New System.Windows.Forms.ComboBox()
        Me.cod_Calendario_az1 = New System.Windows.Forms.TextBox()
        Me.año_az1 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cod_mod = New System.Windows.Forms.TextBox()
        Me.descripcion_mod = New System.Windows.Forms.TextBox()
        Me.precio_mod = New System.Windows.Forms.TextBox()
        Me.dias_mod = New System.Windows.Forms.TextBox()
        Me.activa_permiso_mod = New System.Windows.Forms.CheckBox()
        Me.puerta_mod = New System.Windows.Forms.TextBox()
        Me.puerta_2_mod = New System.Windows.Forms.TextBox()
        Me.hz1_mod = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Calendario_az1_mod = New System.Windows.Forms.ComboBox()
        Me.cod_calendario_az1_mod = New System.Windows.Forms.TextBox()
        Me.año_az1_mod = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.LabelCod = New System.Windows.Forms.Label()
        Me.LabelDesc = New System.Windows.Forms.Label()
        Me.LabelPrecio = New System.Windows.Forms.Label()
        Me.LabelDias = New System.Windows.Forms.Label()
        Me.LabelPuertas = New System.Windows.Forms.Label()
        Me.LabelHorario = New System.Windows.Forms.Label()
        Me.LabelCodMod = New System.Windows.Forms.Label()
        Me.LabelDescMod = New System.Windows.Forms.Label()
        Me.LabelPrecioMod = New System.Windows.Forms.Label()
        Me.LabelDiasMod = New System.Windows.Forms.Label()
        Me.LabelPuertasMod = New System.Windows.Forms.Label()
        Me.LabelHorarioMod = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.LabelHorarioMod.AutoSize = True
        Me.LabelHorarioMod.Location = New System.Drawing.Point(470, 343)
        Me.LabelHorarioMod.Name = "LabelHorarioMod"
        Me.LabelHorarioMod.Text = "Horario:"
        Me.Controls.Add(Me.LabelHorarioMod)
        Me.LabelPuertasMod.AutoSize = True
        Me.LabelPuertasMod.Location = New System.Drawing.Point(590, 318)
        Me.LabelPuertasMod.Name = "LabelPuertasMod"
        Me.LabelPuertasMod.Text = "Puertas:"
        Me.Controls.Add(Me.LabelPuertasMod)
        Me.LabelDiasMod.AutoSize = True
        Me.LabelDiasMod.Location = New System.Drawing.Point(670, 293)
        Me.LabelDiasMod.Name = "LabelDiasMod"
        Me.LabelDiasMod.Text = "Dias:"
        Me.Controls.Add(Me.LabelDiasMod)
        Me.LabelPrecioMod.AutoSize = True
        Me.LabelPrecioMod.Location = New System.Drawing.Point(470, 293)
        Me.LabelPrecioMod.Name = "LabelPrecioMod"
        Me.LabelPrecioMod.Text = "Precio:"
        Me.Controls.Add(Me.LabelPrecioMod)
        Me.LabelDescMod.AutoSize = True
        Me.LabelDescMod.Location = New System.Drawing.Point(470, 268)
        Me.LabelDescMod.Name = "LabelDescMod"
        Me.LabelDescMod.Text = "Descripcion:"
        Me.Controls.Add(Me.LabelDescMod)
        Me.LabelCodMod.AutoSize = True
        Me.LabelCodMod.Location = New System.Drawing.Point(470, 243)
        Me.LabelCodMod.Name = "LabelCodMod"
        Me.LabelCodMod.Text = "Codigo:"
        Me.Controls.Add(Me.LabelCodMod)
        Me.LabelHorario.AutoSize = True
        Me.LabelHorario.Location = New System.Drawing.Point(10, 343)
        Me.LabelHorario.Name = "LabelHorario"
        Me.LabelHorario.Text = "Horario:"
        Me.Controls.Add(Me.LabelHorario)
        Me.LabelPuertas.AutoSize = True
        Me.LabelPuertas.Location = New System.Drawing.Point(130, 318)
        Me.LabelPuertas.Name = "LabelPuertas"
        Me.LabelPuertas.Text = "Puertas:"
        Me.Controls.Add(Me.LabelPuertas)
        Me.LabelDias.AutoSize = True
        Me.LabelDias.Location = New System.Drawing.Point(210, 293)
        Me.LabelDias.Name = "LabelDias"
        Me.LabelDias.Text = "Dias:"
        Me.Controls.Add(Me.LabelDias)
        Me.LabelPrecio.AutoSize = True
        Me.LabelPrecio.Location = New System.Drawing.Point(10, 293)
        Me.LabelPrecio.Name = "LabelPrecio"
        Me.LabelPrecio.Text = "Precio:"
        Me.Controls.Add(Me.LabelPrecio)
        Me.LabelDesc.AutoSize = True
        Me.LabelDesc.Location = New System.Drawing.Point(10, 268)
        Me.LabelDesc.Name = "LabelDesc"
        Me.LabelDesc.Text = "Descripcion:"
        Me.Controls.Add(Me.LabelDesc)
        Me.LabelCod.AutoSize = True
        Me.LabelCod.Location = New System.Drawing.Point(10, 243)
        Me.LabelCod.Name = "LabelCod"
        Me.LabelCod.Text = "Codigo:"
        Me.Controls.Add(Me.LabelCod)
        '
        'DataGrid4
        '
        Me.DataGrid4.Location = New System.Drawing.Point(10, 10)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.Size = New System.Drawing.Size(900, 195)
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.AllowUserToAddRows = False
        Me.DataGrid4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 215)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(330, 20)
        Me.Label11.Text = "Nuevo tipo: codigo, descripcion, precio y dias, puertas, horario"
        Me.Label11.AutoSize = False
        '
        'cod
        '
        Me.cod.Location = New System.Drawing.Point(110, 240)
        Me.cod.Name = "cod"
        Me.cod.Size = New System.Drawing.Size(60, 20)
        Me.cod.Text = ""
        Me.cod.ReadOnly = True
        '
        'descripcion
        '
        Me.descripcion.Location = New System.Drawing.Point(110, 265)
        Me.descripcion.Name = "descripcion"
        Me.descripcion.Size = New System.Drawing.Size(230, 20)
        Me.descripcion.Text = ""
        '
        'precio
        '
        Me.precio.Location = New System.Drawing.Point(110, 290)
        Me.precio.Name = "precio"
        Me.precio.Size = New System.Drawing.Size(80, 20)
        Me.precio.Text = "0"
        '
        'dias
        '
        Me.dias.Location = New System.Drawing.Point(260, 290)
        Me.dias.Name = "dias"
        Me.dias.Size = New System.Drawing.Size(80, 20)
        Me.dias.Text = "30"
        '
        'activa_permiso
        '
        Me.activa_permiso.Location = New System.Drawing.Point(10, 315)
        Me.activa_permiso.Name = "activa_permiso"
        Me.activa_permiso.Size = New System.Drawing.Size(110, 20)
        Me.activa_permiso.Text = "Activa permiso"
        '
        'puerta
        '
        Me.puerta.Location = New System.Drawing.Point(190, 315)
        Me.puerta.Name = "puerta"
        Me.puerta.Size = New System.Drawing.Size(40, 20)
        Me.puerta.Text = "0"
        '
        'puerta_2
        '
        Me.puerta_2.Location = New System.Drawing.Point(240, 315)
        Me.puerta_2.Name = "puerta_2"
        Me.puerta_2.Size = New System.Drawing.Size(40, 20)
        Me.puerta_2.Text = "0"
        '
        'hz1
        '
        Me.hz1.Location = New System.Drawing.Point(110, 340)
        Me.hz1.Name = "hz1"
        Me.hz1.Size = New System.Drawing.Size(230, 21)
        Me.hz1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Calendario_az1)
        Me.Panel1.Controls.Add(Me.cod_Calendario_az1)
        Me.Panel1.Controls.Add(Me.año_az1)
        Me.Panel1.Location = New System.Drawing.Point(110, 337)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(340, 30)
        '
        'Calendario_az1
        '
        Me.Calendario_az1.Location = New System.Drawing.Point(0, 3)
        Me.Calendario_az1.Name = "Calendario_az1"
        Me.Calendario_az1.Size = New System.Drawing.Size(200, 21)
        Me.Calendario_az1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cod_Calendario_az1
        '
        Me.cod_Calendario_az1.Location = New System.Drawing.Point(205, 3)
        Me.cod_Calendario_az1.Name = "cod_Calendario_az1"
        Me.cod_Calendario_az1.Size = New System.Drawing.Size(60, 20)
        Me.cod_Calendario_az1.Text = "0000"
        '
        'año_az1
        '
        Me.año_az1.Location = New System.Drawing.Point(270, 3)
        Me.año_az1.Name = "año_az1"
        Me.año_az1.Size = New System.Drawing.Size(60, 20)
        Me.año_az1.Text = "0000"
        Me.año_az1.ReadOnly = True
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(470, 215)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(330, 20)
        Me.Label21.Text = "Modificar el tipo seleccionado"
        Me.Label21.AutoSize = False
        '
        'cod_mod
        '
        Me.cod_mod.Location = New System.Drawing.Point(570, 240)
        Me.cod_mod.Name = "cod_mod"
        Me.cod_mod.Size = New System.Drawing.Size(60, 20)
        Me.cod_mod.Text = ""
        Me.cod_mod.ReadOnly = True
        '
        'descripcion_mod
        '
        Me.descripcion_mod.Location = New System.Drawing.Point(570, 265)
        Me.descripcion_mod.Name = "descripcion_mod"
        Me.descripcion_mod.Size = New System.Drawing.Size(230, 20)
        Me.descripcion_mod.Text = ""
        '
        'precio_mod
        '
        Me.precio_mod.Location = New System.Drawing.Point(570, 290)
        Me.precio_mod.Name = "precio_mod"
        Me.precio_mod.Size = New System.Drawing.Size(80, 20)
        Me.precio_mod.Text = "0"
        '
        'dias_mod
        '
        Me.dias_mod.Location = New System.Drawing.Point(720, 290)
        Me.dias_mod.Name = "dias_mod"
        Me.dias_mod.Size = New System.Drawing.Size(80, 20)
        Me.dias_mod.Text = "30"
        '
        'activa_permiso_mod
        '
        Me.activa_permiso_mod.Location = New System.Drawing.Point(470, 315)
        Me.activa_permiso_mod.Name = "activa_permiso_mod"
        Me.activa_permiso_mod.Size = New System.Drawing.Size(110, 20)
        Me.activa_permiso_mod.Text = "Activa permiso"
        '
        'puerta_mod
        '
        Me.puerta_mod.Location = New System.Drawing.Point(650, 315)
        Me.puerta_mod.Name = "puerta_mod"
        Me.puerta_mod.Size = New System.Drawing.Size(40, 20)
        Me.puerta_mod.Text = "0"
        '
        'puerta_2_mod
        '
        Me.puerta_2_mod.Location = New System.Drawing.Point(700, 315)
        Me.puerta_2_mod.Name = "puerta_2_mod"
        Me.puerta_2_mod.Size = New System.Drawing.Size(40, 20)
        Me.puerta_2_mod.Text = "0"
        '
        'hz1_mod
        '
        Me.hz1_mod.Location = New System.Drawing.Point(570, 340)
        Me.hz1_mod.Name = "hz1_mod"
        Me.hz1_mod.Size = New System.Drawing.Size(230, 21)
        Me.hz1_mod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Calendario_az1_mod)
        Me.Panel2.Controls.Add(Me.cod_calendario_az1_mod)
        Me.Panel2.Controls.Add(Me.año_az1_mod)
        Me.Panel2.Location = New System.Drawing.Point(570, 337)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(340, 30)
        '
        'Calendario_az1_mod
        '
        Me.Calendario_az1_mod.Location = New System.Drawing.Point(0, 3)
        Me.Calendario_az1_mod.Name = "Calendario_az1_mod"
        Me.Calendario_az1_mod.Size = New System.Drawing.Size(200, 21)
        Me.Calendario_az1_mod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cod_calendario_az1_mod
        '
        Me.cod_calendario_az1_mod.Location = New System.Drawing.Point(205, 3)
        Me.cod_calendario_az1_mod.Name = "cod_calendario_az1_mod"
        Me.cod_calendario_az1_mod.Size = New System.Drawing.Size(60, 20)
        Me.cod_calendario_az1_mod.Text = "0000"
        '
        'año_az1_mod
        '
        Me.año_az1_mod.Location = New System.Drawing.Point(270, 3)
        Me.año_az1_mod.Name = "año_az1_mod"
        Me.año_az1_mod.Size = New System.Drawing.Size(60, 20)
        Me.año_az1_mod.Text = "0000"
        Me.año_az1_mod.ReadOnly = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(110, 380)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 35)
        Me.Button1.Text = "Guardar"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(570, 380)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 35)
        Me.Button2.Text = "Modificar"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(790, 425)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 35)
        Me.Button4.Text = "Cerrar"
        '
        'tipos_de_cursos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(920, 470)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.hz1_mod)
        Me.Controls.Add(Me.puerta_2_mod)
        Me.Controls.Add(Me.puerta_mod)
        Me.Controls.Add(Me.activa_permiso_mod)
        Me.Controls.Add(Me.dias_mod)
        Me.Controls.Add(Me.precio_mod)
        Me.Controls.Add(Me.descripcion_mod)
        Me.Controls.Add(Me.cod_mod)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.hz1)
        Me.Controls.Add(Me.puerta_2)
        Me.Controls.Add(Me.puerta)
        Me.Controls.Add(Me.activa_permiso)
        Me.Controls.Add(Me.dias)
        Me.Controls.Add(Me.precio)
        Me.Controls.Add(Me.descripcion)
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.DataGrid4)
        Me.Name = "tipos_de_cursos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Tipos de cursos / abonos"
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents descripcion As System.Windows.Forms.TextBox
    Friend WithEvents precio As System.Windows.Forms.TextBox
    Friend WithEvents dias As System.Windows.Forms.TextBox
    Friend WithEvents activa_permiso As System.Windows.Forms.CheckBox
    Friend WithEvents puerta As System.Windows.Forms.TextBox
    Friend WithEvents puerta_2 As System.Windows.Forms.TextBox
    Friend WithEvents hz1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Calendario_az1 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az1 As System.Windows.Forms.TextBox
    Friend WithEvents año_az1 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cod_mod As System.Windows.Forms.TextBox
    Friend WithEvents descripcion_mod As System.Windows.Forms.TextBox
    Friend WithEvents precio_mod As System.Windows.Forms.TextBox
    Friend WithEvents dias_mod As System.Windows.Forms.TextBox
    Friend WithEvents activa_permiso_mod As System.Windows.Forms.CheckBox
    Friend WithEvents puerta_mod As System.Windows.Forms.TextBox
    Friend WithEvents puerta_2_mod As System.Windows.Forms.TextBox
    Friend WithEvents hz1_mod As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Calendario_az1_mod As System.Windows.Forms.ComboBox
    Friend WithEvents cod_calendario_az1_mod As System.Windows.Forms.TextBox
    Friend WithEvents año_az1_mod As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents LabelCod As System.Windows.Forms.Label
    Friend WithEvents LabelDesc As System.Windows.Forms.Label
    Friend WithEvents LabelPrecio As System.Windows.Forms.Label
    Friend WithEvents LabelDias As System.Windows.Forms.Label
    Friend WithEvents LabelPuertas As System.Windows.Forms.Label
    Friend WithEvents LabelHorario As System.Windows.Forms.Label
    Friend WithEvents LabelCodMod As System.Windows.Forms.Label
    Friend WithEvents LabelDescMod As System.Windows.Forms.Label
    Friend WithEvents LabelPrecioMod As System.Windows.Forms.Label
    Friend WithEvents LabelDiasMod As System.Windows.Forms.Label
    Friend WithEvents LabelPuertasMod As System.Windows.Forms.Label
    Friend WithEvents LabelHorarioMod As System.Windows.Forms.Label
End Class
