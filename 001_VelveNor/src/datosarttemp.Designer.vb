<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class datosarttemp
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
        Me.SuspendLayout()
        Me.ComboBox2.Location = New System.Drawing.Point(10, 10)
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox3.Location = New System.Drawing.Point(166, 10)
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox4.Location = New System.Drawing.Point(322, 10)
        Me.ComboBox4.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox5.Location = New System.Drawing.Point(478, 10)
        Me.ComboBox5.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox6.Location = New System.Drawing.Point(10, 37)
        Me.ComboBox6.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox7.Location = New System.Drawing.Point(166, 37)
        Me.ComboBox7.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox8.Location = New System.Drawing.Point(322, 37)
        Me.ComboBox8.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox9.Location = New System.Drawing.Point(478, 37)
        Me.ComboBox9.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox10.Location = New System.Drawing.Point(10, 64)
        Me.ComboBox10.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox11.Location = New System.Drawing.Point(166, 64)
        Me.ComboBox11.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox13.Location = New System.Drawing.Point(322, 64)
        Me.ComboBox13.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox14.Location = New System.Drawing.Point(478, 64)
        Me.ComboBox14.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox15.Location = New System.Drawing.Point(10, 91)
        Me.ComboBox15.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox16.Location = New System.Drawing.Point(166, 91)
        Me.ComboBox16.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox17.Location = New System.Drawing.Point(322, 91)
        Me.ComboBox17.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox18.Location = New System.Drawing.Point(478, 91)
        Me.ComboBox18.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox19.Location = New System.Drawing.Point(10, 118)
        Me.ComboBox19.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox20.Location = New System.Drawing.Point(166, 118)
        Me.ComboBox20.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox20.Name = "ComboBox20"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox2, Me.ComboBox3, Me.ComboBox4, Me.ComboBox5, Me.ComboBox6, Me.ComboBox7})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox8, Me.ComboBox9, Me.ComboBox10, Me.ComboBox11, Me.ComboBox13, Me.ComboBox14})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox15, Me.ComboBox16, Me.ComboBox17, Me.ComboBox18, Me.ComboBox19, Me.ComboBox20})
        Me.ClientSize = New System.Drawing.Size(790, 149)
        Me.Name = "datosarttemp"
        Me.Text = "Datos Articulo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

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
End Class
