<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configuracion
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.comando = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.resp = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tiempo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.min_autoreset = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.direc_tramas = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.direc_tarj = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.mac = New System.Windows.Forms.TextBox()
        Me.version = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(12, 8)
        Me.TabControl1.Size = New System.Drawing.Size(400, 300)
        Me.TabControl1.Name = "TabControl1"
        '
        'TabPage1
        '
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Funcionalidad"
        Me.TabPage1.AutoScroll = True
        '
        'TabPage2
        '
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Ajustes"
        Me.TabPage2.AutoScroll = True
        '
        'TabPage3
        '
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Monitorización"
        Me.TabPage3.AutoScroll = True
        '
        'TabPage4
        '
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "Kiosko"
        Me.TabPage4.AutoScroll = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox5.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox5.Name = "CheckBox5"
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(8, 48)
        Me.CheckBox8.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox8.Name = "CheckBox8"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(8, 76)
        Me.CheckBox4.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox4.Name = "CheckBox4"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(8, 104)
        Me.CheckBox6.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox6.Name = "CheckBox6"
        '
        'Check1
        '
        Me.Check1.Location = New System.Drawing.Point(8, 132)
        Me.Check1.Size = New System.Drawing.Size(380, 22)
        Me.Check1.Name = "Check1"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(8, 160)
        Me.CheckBox7.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox7.Name = "CheckBox7"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 188)
        Me.CheckBox1.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox1.Name = "CheckBox1"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(8, 216)
        Me.CheckBox2.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox2.Name = "CheckBox2"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(8, 244)
        Me.CheckBox9.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox9.Name = "CheckBox9"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(8, 272)
        Me.CheckBox10.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox10.Name = "CheckBox10"
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(8, 300)
        Me.CheckBox17.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox17.Name = "CheckBox17"
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(8, 328)
        Me.CheckBox18.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox18.Name = "CheckBox18"
        '
        'CheckBox24
        '
        Me.CheckBox24.Location = New System.Drawing.Point(8, 356)
        Me.CheckBox24.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Text = "Revisar corte de corriente"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 384)
        Me.Label11.Size = New System.Drawing.Size(380, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.AutoSize = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 412)
        Me.Label8.Size = New System.Drawing.Size(380, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.AutoSize = True
        '
        'comando
        '
        Me.comando.Location = New System.Drawing.Point(8, 440)
        Me.comando.Size = New System.Drawing.Size(200, 22)
        Me.comando.Name = "comando"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(8, 468)
        Me.Button6.Size = New System.Drawing.Size(200, 22)
        Me.Button6.Name = "Button6"
        '
        'resp
        '
        Me.resp.Location = New System.Drawing.Point(8, 496)
        Me.resp.Size = New System.Drawing.Size(380, 22)
        Me.resp.Name = "resp"
        Me.resp.AutoSize = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Size = New System.Drawing.Size(380, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 48)
        Me.TextBox2.Size = New System.Drawing.Size(200, 22)
        Me.TextBox2.Name = "TextBox2"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 76)
        Me.Button1.Size = New System.Drawing.Size(200, 22)
        Me.Button1.Name = "Button1"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 104)
        Me.Label3.Size = New System.Drawing.Size(380, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(8, 132)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Name = "TextBox3"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 160)
        Me.Button3.Size = New System.Drawing.Size(200, 22)
        Me.Button3.Name = "Button3"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 188)
        Me.Label4.Size = New System.Drawing.Size(380, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(8, 216)
        Me.TextBox4.Size = New System.Drawing.Size(200, 22)
        Me.TextBox4.Name = "TextBox4"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 244)
        Me.Label5.Size = New System.Drawing.Size(380, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(8, 272)
        Me.Button4.Size = New System.Drawing.Size(200, 22)
        Me.Button4.Name = "Button4"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 300)
        Me.Label12.Size = New System.Drawing.Size(380, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.AutoSize = True
        Me.Label12.Text = "Segundos de bienvenida"
        '
        'tiempo
        '
        Me.tiempo.Location = New System.Drawing.Point(8, 328)
        Me.tiempo.Size = New System.Drawing.Size(200, 22)
        Me.tiempo.Name = "tiempo"
        Me.tiempo.Text = "3"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 356)
        Me.Label13.Size = New System.Drawing.Size(380, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.AutoSize = True
        Me.Label13.Text = "Minutos para auto reset de terminales"
        '
        'min_autoreset
        '
        Me.min_autoreset.Location = New System.Drawing.Point(8, 384)
        Me.min_autoreset.Size = New System.Drawing.Size(200, 22)
        Me.min_autoreset.Name = "min_autoreset"
        Me.min_autoreset.Text = "5"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 412)
        Me.Label14.Size = New System.Drawing.Size(380, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.AutoSize = True
        Me.Label14.Text = "Directorio de tramas RFID"
        '
        'direc_tramas
        '
        Me.direc_tramas.Location = New System.Drawing.Point(8, 440)
        Me.direc_tramas.Size = New System.Drawing.Size(200, 22)
        Me.direc_tramas.Name = "direc_tramas"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 468)
        Me.Label15.Size = New System.Drawing.Size(380, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.AutoSize = True
        Me.Label15.Text = "Directorio de tarjetas RFID"
        '
        'direc_tarj
        '
        Me.direc_tarj.Location = New System.Drawing.Point(8, 496)
        Me.direc_tarj.Size = New System.Drawing.Size(200, 22)
        Me.direc_tarj.Name = "direc_tarj"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 524)
        Me.Label16.Size = New System.Drawing.Size(380, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.AutoSize = True
        Me.Label16.Text = "MAC"
        '
        'mac
        '
        Me.mac.Location = New System.Drawing.Point(8, 552)
        Me.mac.Size = New System.Drawing.Size(200, 22)
        Me.mac.Name = "mac"
        '
        'version
        '
        Me.version.Location = New System.Drawing.Point(8, 580)
        Me.version.Size = New System.Drawing.Size(380, 22)
        Me.version.Name = "version"
        Me.version.AutoSize = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox3.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox3.Name = "CheckBox3"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Size = New System.Drawing.Size(380, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 76)
        Me.TextBox1.Size = New System.Drawing.Size(200, 22)
        Me.TextBox1.Name = "TextBox1"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 104)
        Me.Label6.Size = New System.Drawing.Size(380, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(8, 132)
        Me.TextBox5.Size = New System.Drawing.Size(200, 22)
        Me.TextBox5.Name = "TextBox5"
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(8, 160)
        Me.CheckBox11.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox11.Name = "CheckBox11"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(8, 188)
        Me.TextBox7.Size = New System.Drawing.Size(200, 22)
        Me.TextBox7.Name = "TextBox7"
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(8, 216)
        Me.CheckBox12.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox12.Name = "CheckBox12"
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(8, 244)
        Me.CheckBox13.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox13.Name = "CheckBox13"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 272)
        Me.Button5.Size = New System.Drawing.Size(200, 22)
        Me.Button5.Name = "Button5"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 300)
        Me.Label7.Size = New System.Drawing.Size(380, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.AutoSize = True
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(8, 328)
        Me.TextBox6.Size = New System.Drawing.Size(200, 22)
        Me.TextBox6.Name = "TextBox6"
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(8, 356)
        Me.CheckBox16.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox16.Name = "CheckBox16"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(8, 384)
        Me.TextBox8.Size = New System.Drawing.Size(200, 22)
        Me.TextBox8.Name = "TextBox8"
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(8, 412)
        Me.CheckBox15.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox15.Name = "CheckBox15"
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(8, 440)
        Me.CheckBox14.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox14.Name = "CheckBox14"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(8, 468)
        Me.Button10.Size = New System.Drawing.Size(200, 22)
        Me.Button10.Name = "Button10"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 496)
        Me.Label17.Size = New System.Drawing.Size(380, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.AutoSize = True
        Me.Label17.Text = "Entradas: minutos alarma / accion 1 / accion 2"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(8, 524)
        Me.TextBox16.Size = New System.Drawing.Size(200, 22)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Text = "0"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(8, 552)
        Me.TextBox15.Size = New System.Drawing.Size(200, 22)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Text = "0"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(8, 580)
        Me.TextBox14.Size = New System.Drawing.Size(200, 22)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Text = "0"
        '
        'CheckBox43
        '
        Me.CheckBox43.Location = New System.Drawing.Point(8, 608)
        Me.CheckBox43.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Text = "Realizar Fichaje Automatico de Entrada (accion 1)"
        '
        'CheckBox42
        '
        Me.CheckBox42.Location = New System.Drawing.Point(8, 636)
        Me.CheckBox42.Size = New System.Drawing.Size(380, 22)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Text = "Insertar Tabla de eventos de Fichajes (accion 1, entradas)"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(8, 20)
        Me.Button7.Size = New System.Drawing.Size(200, 22)
        Me.Button7.Name = "Button7"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 48)
        Me.Label9.Size = New System.Drawing.Size(380, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.AutoSize = True
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(8, 76)
        Me.TextBox9.Size = New System.Drawing.Size(200, 22)
        Me.TextBox9.Name = "TextBox9"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(8, 104)
        Me.Button8.Size = New System.Drawing.Size(200, 22)
        Me.Button8.Name = "Button8"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 132)
        Me.Label10.Size = New System.Drawing.Size(380, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.AutoSize = True
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(8, 160)
        Me.TextBox10.Size = New System.Drawing.Size(200, 22)
        Me.TextBox10.Name = "TextBox10"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(8, 188)
        Me.Button13.Size = New System.Drawing.Size(200, 22)
        Me.Button13.Name = "Button13"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(8, 216)
        Me.Button9.Size = New System.Drawing.Size(200, 22)
        Me.Button9.Name = "Button9"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 314)
        Me.Button2.Size = New System.Drawing.Size(200, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Controls.Add(Me.TabControl1)
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.TabControl1.TabPages.Add(Me.TabPage2)
        Me.TabControl1.TabPages.Add(Me.TabPage3)
        Me.TabControl1.TabPages.Add(Me.TabPage4)
        Me.TabPage1.Controls.Add(Me.CheckBox5)
        Me.TabPage1.Controls.Add(Me.CheckBox8)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.CheckBox6)
        Me.TabPage1.Controls.Add(Me.Check1)
        Me.TabPage1.Controls.Add(Me.CheckBox7)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox9)
        Me.TabPage1.Controls.Add(Me.CheckBox10)
        Me.TabPage1.Controls.Add(Me.CheckBox17)
        Me.TabPage1.Controls.Add(Me.CheckBox18)
        Me.TabPage1.Controls.Add(Me.CheckBox24)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.comando)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.resp)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.TextBox3)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.tiempo)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.min_autoreset)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.direc_tramas)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.direc_tarj)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.mac)
        Me.TabPage2.Controls.Add(Me.version)
        Me.TabPage3.Controls.Add(Me.CheckBox3)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.TextBox5)
        Me.TabPage3.Controls.Add(Me.CheckBox11)
        Me.TabPage3.Controls.Add(Me.TextBox7)
        Me.TabPage3.Controls.Add(Me.CheckBox12)
        Me.TabPage3.Controls.Add(Me.CheckBox13)
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.TextBox6)
        Me.TabPage3.Controls.Add(Me.CheckBox16)
        Me.TabPage3.Controls.Add(Me.TextBox8)
        Me.TabPage3.Controls.Add(Me.CheckBox15)
        Me.TabPage3.Controls.Add(Me.CheckBox14)
        Me.TabPage3.Controls.Add(Me.Button10)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.TextBox16)
        Me.TabPage3.Controls.Add(Me.TextBox15)
        Me.TabPage3.Controls.Add(Me.TextBox14)
        Me.TabPage3.Controls.Add(Me.CheckBox43)
        Me.TabPage3.Controls.Add(Me.CheckBox42)
        Me.TabPage4.Controls.Add(Me.Button7)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.TextBox9)
        Me.TabPage4.Controls.Add(Me.Button8)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.TextBox10)
        Me.TabPage4.Controls.Add(Me.Button13)
        Me.TabPage4.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button2)
        '
        'Configuracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(420, 382)
        Me.Name = "Configuracion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración"
        Me.TabControl1.Size = New System.Drawing.Size(440, 560)
        Me.Button2.Location = New System.Drawing.Point(12, 580)
        Me.ClientSize = New System.Drawing.Size(470, 615)
        Me.mac.ReadOnly = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents comando As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents resp As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tiempo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents min_autoreset As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents direc_tramas As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents direc_tarj As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents mac As System.Windows.Forms.TextBox
    Friend WithEvents version As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox43 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
