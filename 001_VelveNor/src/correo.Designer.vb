<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class correo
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.correo_desde = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.correo_de = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.asunto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.para = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cc = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cco = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mensaje = New System.Windows.Forms.TextBox()
        Me.chkHtmlFormat = New System.Windows.Forms.CheckBox()
        Me.adjuntos = New System.Windows.Forms.ListBox()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.btnEnviar = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        ' Left: sender, subject, the To/CC/CCO addresses, message and attachments; right: the users'
        ' addresses, which Enviar a todos los usuarios sends as CCO.
        Me.Label4.Location = New System.Drawing.Point(12, 15)
        Me.Label4.Size = New System.Drawing.Size(135, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Se enviará desde @:"
        Me.TextBox2.Location = New System.Drawing.Point(150, 12)
        Me.TextBox2.Size = New System.Drawing.Size(250, 22)
        Me.TextBox2.Name = "TextBox2"
        Me.correo_desde.Location = New System.Drawing.Point(410, 15)
        Me.correo_desde.Size = New System.Drawing.Size(150, 20)
        Me.correo_desde.Name = "correo_desde"
        Me.correo_desde.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 43)
        Me.Label5.Size = New System.Drawing.Size(135, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "De:"
        Me.TextBox1.Location = New System.Drawing.Point(150, 40)
        Me.TextBox1.Size = New System.Drawing.Size(250, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.correo_de.Location = New System.Drawing.Point(410, 43)
        Me.correo_de.Size = New System.Drawing.Size(150, 20)
        Me.correo_de.Name = "correo_de"
        Me.correo_de.AutoSize = True
        Me.Button2.Location = New System.Drawing.Point(150, 68)
        Me.Button2.Size = New System.Drawing.Size(120, 24)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Definir origen"
        Me.Button3.Location = New System.Drawing.Point(280, 68)
        Me.Button3.Size = New System.Drawing.Size(120, 24)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Guardar cambios"
        Me.Button8.Location = New System.Drawing.Point(410, 68)
        Me.Button8.Size = New System.Drawing.Size(150, 24)
        Me.Button8.Name = "Button8"
        Me.Button8.Text = "Configuración"
        Me.Label1.Location = New System.Drawing.Point(12, 111)
        Me.Label1.Size = New System.Drawing.Size(135, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Asunto:"
        Me.asunto.Location = New System.Drawing.Point(150, 108)
        Me.asunto.Size = New System.Drawing.Size(410, 22)
        Me.asunto.Name = "asunto"
        Me.Label9.Location = New System.Drawing.Point(12, 139)
        Me.Label9.Size = New System.Drawing.Size(135, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Para:"
        Me.para.Location = New System.Drawing.Point(150, 136)
        Me.para.Size = New System.Drawing.Size(250, 22)
        Me.para.Name = "para"
        Me.Button4.Location = New System.Drawing.Point(410, 135)
        Me.Button4.Size = New System.Drawing.Size(150, 24)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Añadir desde usuarios"
        Me.Label6.Location = New System.Drawing.Point(12, 167)
        Me.Label6.Size = New System.Drawing.Size(135, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Correo (CC)"
        Me.cc.Location = New System.Drawing.Point(150, 164)
        Me.cc.Size = New System.Drawing.Size(250, 22)
        Me.cc.Name = "cc"
        Me.Button5.Location = New System.Drawing.Point(410, 163)
        Me.Button5.Size = New System.Drawing.Size(150, 24)
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "Añadir desde usuarios"
        Me.Label7.Location = New System.Drawing.Point(12, 195)
        Me.Label7.Size = New System.Drawing.Size(135, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Correo (CCO)"
        Me.cco.Location = New System.Drawing.Point(150, 192)
        Me.cco.Size = New System.Drawing.Size(250, 22)
        Me.cco.Name = "cco"
        Me.Button6.Location = New System.Drawing.Point(410, 191)
        Me.Button6.Size = New System.Drawing.Size(150, 24)
        Me.Button6.Name = "Button6"
        Me.Button6.Text = "Añadir desde usuarios"
        Me.Label3.Location = New System.Drawing.Point(12, 223)
        Me.Label3.Size = New System.Drawing.Size(135, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Mensaje:"
        Me.mensaje.Location = New System.Drawing.Point(150, 220)
        Me.mensaje.Size = New System.Drawing.Size(410, 150)
        Me.mensaje.Name = "mensaje"
        Me.mensaje.Multiline = True
        Me.chkHtmlFormat.Location = New System.Drawing.Point(150, 376)
        Me.chkHtmlFormat.Size = New System.Drawing.Size(200, 22)
        Me.chkHtmlFormat.Name = "chkHtmlFormat"
        Me.chkHtmlFormat.Text = "Formato HTML"
        Me.Label10.Location = New System.Drawing.Point(12, 407)
        Me.Label10.Size = New System.Drawing.Size(135, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Adjuntos:"
        Me.adjuntos.Location = New System.Drawing.Point(150, 404)
        Me.adjuntos.Size = New System.Drawing.Size(250, 82)
        Me.adjuntos.Name = "adjuntos"
        Me.btnAgregar.Location = New System.Drawing.Point(410, 404)
        Me.btnAgregar.Size = New System.Drawing.Size(150, 24)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Text = "Agregar Adjunto"
        Me.btnEliminar.Location = New System.Drawing.Point(410, 432)
        Me.btnEliminar.Size = New System.Drawing.Size(150, 24)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Text = "Eliminar Adjunto"
        Me.Label2.Location = New System.Drawing.Point(580, 15)
        Me.Label2.Size = New System.Drawing.Size(300, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Direccion(es) Correo (CCO):"
        Me.DataGrid1.Location = New System.Drawing.Point(580, 40)
        Me.DataGrid1.Size = New System.Drawing.Size(400, 388)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.AllowUserToDeleteRows = False
        Me.DataGrid1.ReadOnly = True
        Me.Button7.Location = New System.Drawing.Point(580, 432)
        Me.Button7.Size = New System.Drawing.Size(130, 24)
        Me.Button7.Name = "Button7"
        Me.Button7.Text = "Ver usuarios"
        Me.Button9.Location = New System.Drawing.Point(720, 432)
        Me.Button9.Size = New System.Drawing.Size(180, 24)
        Me.Button9.Name = "Button9"
        Me.Button9.Text = "Enviar a todos los usuarios"
        Me.btnEnviar.Location = New System.Drawing.Point(150, 500)
        Me.btnEnviar.Size = New System.Drawing.Size(120, 28)
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Text = "Enviar"
        Me.Label8.Location = New System.Drawing.Point(280, 506)
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.AutoSize = True
        Me.Label8.Text = "En espera ..."
        Me.Button1.Location = New System.Drawing.Point(860, 500)
        Me.Button1.Size = New System.Drawing.Size(120, 28)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Cerrar"
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.correo_desde)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.correo_de)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.asunto)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.para)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cc)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cco)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.mensaje)
        Me.Controls.Add(Me.chkHtmlFormat)
        Me.Controls.Add(Me.adjuntos)
        Me.Controls.Add(Me.btnAgregar)
        Me.Controls.Add(Me.btnEliminar)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.btnEnviar)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        '
        'correo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(995, 540)
        Me.Name = "correo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enviar emails"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents correo_desde As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents correo_de As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents asunto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents para As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cc As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cco As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mensaje As System.Windows.Forms.TextBox
    Friend WithEvents chkHtmlFormat As System.Windows.Forms.CheckBox
    Friend WithEvents adjuntos As System.Windows.Forms.ListBox
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents btnEliminar As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnEnviar As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
