<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class crear_factura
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
        Me.APE_CLI = New System.Windows.Forms.TextBox()
        Me.base_i = New System.Windows.Forms.TextBox()
        Me.comedor = New System.Windows.Forms.TextBox()
        Me.DIRECC_CLI = New System.Windows.Forms.TextBox()
        Me.DNI_CLI = New System.Windows.Forms.TextBox()
        Me.ID_CLI = New System.Windows.Forms.TextBox()
        Me.imp_iva = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.N_CLI = New System.Windows.Forms.TextBox()
        Me.n_fact = New System.Windows.Forms.TextBox()
        Me.sala = New System.Windows.Forms.TextBox()
        Me.serie_f = New System.Windows.Forms.TextBox()
        Me.tel_cli = New System.Windows.Forms.TextBox()
        Me.tipo = New System.Windows.Forms.TextBox()
        Me.total = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(530, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Direccion:"
        Me.Controls.Add(Me.Label2)
        Me.APE_CLI.Location = New System.Drawing.Point(600, 96)
        Me.APE_CLI.Size = New System.Drawing.Size(170, 20)
        Me.APE_CLI.Name = "APE_CLI"
        Me.base_i.Location = New System.Drawing.Point(110, 152)
        Me.base_i.Size = New System.Drawing.Size(150, 20)
        Me.base_i.Name = "base_i"
        Me.comedor.Location = New System.Drawing.Point(110, 36)
        Me.comedor.Size = New System.Drawing.Size(150, 20)
        Me.comedor.Name = "comedor"
        Me.DIRECC_CLI.Location = New System.Drawing.Point(600, 122)
        Me.DIRECC_CLI.Size = New System.Drawing.Size(170, 20)
        Me.DIRECC_CLI.Name = "DIRECC_CLI"
        Me.DNI_CLI.Location = New System.Drawing.Point(110, 122)
        Me.DNI_CLI.Size = New System.Drawing.Size(150, 20)
        Me.DNI_CLI.Name = "DNI_CLI"
        Me.ID_CLI.Location = New System.Drawing.Point(110, 96)
        Me.ID_CLI.Size = New System.Drawing.Size(150, 20)
        Me.ID_CLI.Name = "ID_CLI"
        Me.imp_iva.Location = New System.Drawing.Point(360, 152)
        Me.imp_iva.Size = New System.Drawing.Size(150, 20)
        Me.imp_iva.Name = "imp_iva"
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Factura Nº:"
        Me.Label4.Location = New System.Drawing.Point(280, 155)
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "IVA:"
        Me.Label7.Location = New System.Drawing.Point(280, 99)
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Nombre:"
        Me.Label8.Location = New System.Drawing.Point(10, 155)
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.AutoSize = True
        Me.Label8.Text = "Base Imponible:"
        Me.Label11.Location = New System.Drawing.Point(530, 155)
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.AutoSize = True
        Me.Label11.Text = "Total:"
        Me.Label12.Location = New System.Drawing.Point(10, 99)
        Me.Label12.Size = New System.Drawing.Size(150, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.AutoSize = True
        Me.Label12.Text = "ID Usuario:"
        Me.Label13.Location = New System.Drawing.Point(280, 39)
        Me.Label13.Size = New System.Drawing.Size(150, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.AutoSize = True
        Me.Label13.Text = "Sala:"
        Me.Label14.Location = New System.Drawing.Point(530, 99)
        Me.Label14.Size = New System.Drawing.Size(150, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.AutoSize = True
        Me.Label14.Text = "Apellidos:"
        Me.Label15.Location = New System.Drawing.Point(280, 13)
        Me.Label15.Size = New System.Drawing.Size(150, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.AutoSize = True
        Me.Label15.Text = "Tipo:"
        Me.Label16.Location = New System.Drawing.Point(10, 125)
        Me.Label16.Size = New System.Drawing.Size(150, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.AutoSize = True
        Me.Label16.Text = "CIF / NIF:"
        Me.Label17.Location = New System.Drawing.Point(10, 39)
        Me.Label17.Size = New System.Drawing.Size(150, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.AutoSize = True
        Me.Label17.Text = "Pabellón:"
        Me.Label19.Location = New System.Drawing.Point(280, 125)
        Me.Label19.Size = New System.Drawing.Size(150, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.AutoSize = True
        Me.Label19.Text = "Teléfono:"
        Me.Label20.Location = New System.Drawing.Point(478, 114)
        Me.Label20.Size = New System.Drawing.Size(150, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Visible = False
        Me.Label20.Text = "Nº Personas:"
        Me.Label21.Location = New System.Drawing.Point(10, 140)
        Me.Label21.Size = New System.Drawing.Size(150, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Visible = False
        Me.Label21.Text = "Detalle Factura:"
        Me.N_CLI.Location = New System.Drawing.Point(360, 96)
        Me.N_CLI.Size = New System.Drawing.Size(150, 20)
        Me.N_CLI.Name = "N_CLI"
        Me.n_fact.Location = New System.Drawing.Point(155, 10)
        Me.n_fact.Size = New System.Drawing.Size(100, 20)
        Me.n_fact.Name = "n_fact"
        Me.sala.Location = New System.Drawing.Point(330, 36)
        Me.sala.Size = New System.Drawing.Size(150, 20)
        Me.sala.Name = "sala"
        Me.serie_f.Location = New System.Drawing.Point(110, 10)
        Me.serie_f.Size = New System.Drawing.Size(40, 20)
        Me.serie_f.Name = "serie_f"
        Me.tel_cli.Location = New System.Drawing.Point(360, 122)
        Me.tel_cli.Size = New System.Drawing.Size(150, 20)
        Me.tel_cli.Name = "tel_cli"
        Me.tipo.Location = New System.Drawing.Point(330, 10)
        Me.tipo.Size = New System.Drawing.Size(40, 20)
        Me.tipo.Name = "tipo"
        Me.total.Location = New System.Drawing.Point(600, 152)
        Me.total.Size = New System.Drawing.Size(150, 20)
        Me.total.Name = "total"
        Me.Button1.Location = New System.Drawing.Point(10, 64)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Buscar Usuario:"
        Me.Button2.Location = New System.Drawing.Point(166, 64)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Crear Usuario:"
        Me.Button3.Location = New System.Drawing.Point(10, 185)
        Me.Button3.Size = New System.Drawing.Size(150, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Guardar Factura"
        Me.Button4.Location = New System.Drawing.Point(166, 185)
        Me.Button4.Size = New System.Drawing.Size(150, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Imprimir Factura"
        Me.Button5.Location = New System.Drawing.Point(630, 185)
        Me.Button5.Size = New System.Drawing.Size(150, 26)
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "Salir"
        Me.Button6.Location = New System.Drawing.Point(322, 185)
        Me.Button6.Size = New System.Drawing.Size(150, 26)
        Me.Button6.Name = "Button6"
        Me.Button6.Text = "Cerrar Factura"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.APE_CLI, Me.base_i, Me.comedor, Me.DIRECC_CLI, Me.DNI_CLI, Me.ID_CLI})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.imp_iva, Me.Label1, Me.Label4, Me.Label7, Me.Label8, Me.Label11})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label17})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label19, Me.Label20, Me.Label21, Me.N_CLI, Me.n_fact, Me.sala})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.serie_f, Me.tel_cli, Me.tipo, Me.total, Me.Button1, Me.Button2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button3, Me.Button4, Me.Button5, Me.Button6})
        Me.ClientSize = New System.Drawing.Size(790, 220)
        Me.Name = "crear_factura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Crear Factura"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents APE_CLI As System.Windows.Forms.TextBox
    Friend WithEvents base_i As System.Windows.Forms.TextBox
    Friend WithEvents comedor As System.Windows.Forms.TextBox
    Friend WithEvents DIRECC_CLI As System.Windows.Forms.TextBox
    Friend WithEvents DNI_CLI As System.Windows.Forms.TextBox
    Friend WithEvents ID_CLI As System.Windows.Forms.TextBox
    Friend WithEvents imp_iva As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents N_CLI As System.Windows.Forms.TextBox
    Friend WithEvents n_fact As System.Windows.Forms.TextBox
    Friend WithEvents sala As System.Windows.Forms.TextBox
    Friend WithEvents serie_f As System.Windows.Forms.TextBox
    Friend WithEvents tel_cli As System.Windows.Forms.TextBox
    Friend WithEvents tipo As System.Windows.Forms.TextBox
    Friend WithEvents total As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
