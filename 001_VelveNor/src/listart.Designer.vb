<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class listart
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
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.fam1 = New System.Windows.Forms.ComboBox()
        Me.fam2 = New System.Windows.Forms.ComboBox()
        Me.fam3 = New System.Windows.Forms.ComboBox()
        Me.fam4 = New System.Windows.Forms.ComboBox()
        Me.fam5 = New System.Windows.Forms.ComboBox()
        Me.fam6 = New System.Windows.Forms.ComboBox()
        Me.fam7 = New System.Windows.Forms.ComboBox()
        Me.fam8 = New System.Windows.Forms.ComboBox()
        Me.fam9 = New System.Windows.Forms.ComboBox()
        Me.fam10 = New System.Windows.Forms.ComboBox()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.ComboBox1.Location = New System.Drawing.Point(10, 10)
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Visible = False
        Me.ComboBox1.Items.AddRange(New Object() {"0", "4", "10", "21"})
        Me.ComboBox2.Location = New System.Drawing.Point(166, 10)
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Visible = False
        Me.ComboBox3.Location = New System.Drawing.Point(322, 10)
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Visible = False
        Me.ComboBox4.Location = New System.Drawing.Point(478, 10)
        Me.ComboBox4.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Visible = False
        Me.ComboBox5.Location = New System.Drawing.Point(10, 37)
        Me.ComboBox5.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Visible = False
        Me.ComboBox6.Location = New System.Drawing.Point(166, 37)
        Me.ComboBox6.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Visible = False
        Me.ComboBox7.Location = New System.Drawing.Point(322, 37)
        Me.ComboBox7.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Visible = False
        Me.ComboBox8.Location = New System.Drawing.Point(478, 37)
        Me.ComboBox8.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Visible = False
        Me.ComboBox9.Location = New System.Drawing.Point(10, 64)
        Me.ComboBox9.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Visible = False
        Me.ComboBox10.Location = New System.Drawing.Point(166, 64)
        Me.ComboBox10.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Visible = False
        Me.ComboBox11.Location = New System.Drawing.Point(322, 64)
        Me.ComboBox11.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Visible = False
        Me.ComboBox13.Location = New System.Drawing.Point(478, 64)
        Me.ComboBox13.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Visible = False
        Me.ComboBox14.Location = New System.Drawing.Point(10, 91)
        Me.ComboBox14.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Visible = False
        Me.ComboBox15.Location = New System.Drawing.Point(166, 91)
        Me.ComboBox15.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Visible = False
        Me.ComboBox16.Location = New System.Drawing.Point(322, 91)
        Me.ComboBox16.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Visible = False
        Me.ComboBox17.Location = New System.Drawing.Point(478, 91)
        Me.ComboBox17.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Visible = False
        Me.ComboBox18.Location = New System.Drawing.Point(10, 118)
        Me.ComboBox18.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Visible = False
        Me.ComboBox19.Location = New System.Drawing.Point(166, 118)
        Me.ComboBox19.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Visible = False
        Me.ComboBox20.Location = New System.Drawing.Point(322, 118)
        Me.ComboBox20.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Visible = False
        Me.fam1.Location = New System.Drawing.Point(478, 118)
        Me.fam1.Size = New System.Drawing.Size(150, 21)
        Me.fam1.Name = "fam1"
        Me.fam1.Visible = False
        Me.fam2.Location = New System.Drawing.Point(10, 145)
        Me.fam2.Size = New System.Drawing.Size(150, 21)
        Me.fam2.Name = "fam2"
        Me.fam2.Visible = False
        Me.fam3.Location = New System.Drawing.Point(166, 145)
        Me.fam3.Size = New System.Drawing.Size(150, 21)
        Me.fam3.Name = "fam3"
        Me.fam3.Visible = False
        Me.fam4.Location = New System.Drawing.Point(322, 145)
        Me.fam4.Size = New System.Drawing.Size(150, 21)
        Me.fam4.Name = "fam4"
        Me.fam4.Visible = False
        Me.fam5.Location = New System.Drawing.Point(478, 145)
        Me.fam5.Size = New System.Drawing.Size(150, 21)
        Me.fam5.Name = "fam5"
        Me.fam5.Visible = False
        Me.fam6.Location = New System.Drawing.Point(10, 172)
        Me.fam6.Size = New System.Drawing.Size(150, 21)
        Me.fam6.Name = "fam6"
        Me.fam6.Visible = False
        Me.fam7.Location = New System.Drawing.Point(166, 172)
        Me.fam7.Size = New System.Drawing.Size(150, 21)
        Me.fam7.Name = "fam7"
        Me.fam7.Visible = False
        Me.fam8.Location = New System.Drawing.Point(322, 172)
        Me.fam8.Size = New System.Drawing.Size(150, 21)
        Me.fam8.Name = "fam8"
        Me.fam8.Visible = False
        Me.fam9.Location = New System.Drawing.Point(478, 172)
        Me.fam9.Size = New System.Drawing.Size(150, 21)
        Me.fam9.Name = "fam9"
        Me.fam9.Visible = False
        Me.fam10.Location = New System.Drawing.Point(10, 199)
        Me.fam10.Size = New System.Drawing.Size(150, 21)
        Me.fam10.Name = "fam10"
        Me.fam10.Visible = False
        Me.DataGrid1.Location = New System.Drawing.Point(10, 10)
        Me.DataGrid1.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.Button2.Location = New System.Drawing.Point(10, 216)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Modificar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox1, Me.ComboBox2, Me.ComboBox3, Me.ComboBox4, Me.ComboBox5, Me.ComboBox6})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox7, Me.ComboBox8, Me.ComboBox9, Me.ComboBox10, Me.ComboBox11, Me.ComboBox13})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox14, Me.ComboBox15, Me.ComboBox16, Me.ComboBox17, Me.ComboBox18, Me.ComboBox19})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox20, Me.fam1, Me.fam2, Me.fam3, Me.fam4, Me.fam5})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.fam6, Me.fam7, Me.fam8, Me.fam9, Me.fam10, Me.DataGrid1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button2})
        Me.ClientSize = New System.Drawing.Size(790, 252)
        Me.Name = "listart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Listado de Articulos"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents fam1 As System.Windows.Forms.ComboBox
    Friend WithEvents fam2 As System.Windows.Forms.ComboBox
    Friend WithEvents fam3 As System.Windows.Forms.ComboBox
    Friend WithEvents fam4 As System.Windows.Forms.ComboBox
    Friend WithEvents fam5 As System.Windows.Forms.ComboBox
    Friend WithEvents fam6 As System.Windows.Forms.ComboBox
    Friend WithEvents fam7 As System.Windows.Forms.ComboBox
    Friend WithEvents fam8 As System.Windows.Forms.ComboBox
    Friend WithEvents fam9 As System.Windows.Forms.ComboBox
    Friend WithEvents fam10 As System.Windows.Forms.ComboBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
