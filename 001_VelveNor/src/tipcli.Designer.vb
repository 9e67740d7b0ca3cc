<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tipcli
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
        Me.cod = New System.Windows.Forms.TextBox()
        Me.desc = New System.Windows.Forms.TextBox()
        Me.descu = New System.Windows.Forms.TextBox()
        Me.elcod = New System.Windows.Forms.TextBox()
        Me.modcod = New System.Windows.Forms.TextBox()
        Me.moddesc = New System.Windows.Forms.TextBox()
        Me.moddescu = New System.Windows.Forms.TextBox()
        Me.DataGrid3 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.cod.Location = New System.Drawing.Point(10, 10)
        Me.cod.Size = New System.Drawing.Size(150, 20)
        Me.cod.Name = "cod"
        Me.desc.Location = New System.Drawing.Point(166, 10)
        Me.desc.Size = New System.Drawing.Size(150, 20)
        Me.desc.Name = "desc"
        Me.descu.Location = New System.Drawing.Point(322, 10)
        Me.descu.Size = New System.Drawing.Size(150, 20)
        Me.descu.Name = "descu"
        Me.elcod.Location = New System.Drawing.Point(478, 10)
        Me.elcod.Size = New System.Drawing.Size(150, 20)
        Me.elcod.Name = "elcod"
        Me.modcod.Location = New System.Drawing.Point(10, 36)
        Me.modcod.Size = New System.Drawing.Size(150, 20)
        Me.modcod.Name = "modcod"
        Me.moddesc.Location = New System.Drawing.Point(166, 36)
        Me.moddesc.Size = New System.Drawing.Size(150, 20)
        Me.moddesc.Name = "moddesc"
        Me.moddescu.Location = New System.Drawing.Point(322, 36)
        Me.moddescu.Size = New System.Drawing.Size(150, 20)
        Me.moddescu.Name = "moddescu"
        Me.DataGrid3.Location = New System.Drawing.Point(10, 62)
        Me.DataGrid3.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(10, 268)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir"
        Me.Button2.Location = New System.Drawing.Point(166, 268)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Modificar"
        Me.Button3.Location = New System.Drawing.Point(322, 268)
        Me.Button3.Size = New System.Drawing.Size(150, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Cerrar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cod, Me.desc, Me.descu, Me.elcod, Me.modcod, Me.moddesc})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.moddescu, Me.DataGrid3, Me.Button1, Me.Button2, Me.Button3})
        Me.ClientSize = New System.Drawing.Size(790, 304)
        Me.Name = "tipcli"
        Me.Text = "Tipos de Cliente"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents desc As System.Windows.Forms.TextBox
    Friend WithEvents descu As System.Windows.Forms.TextBox
    Friend WithEvents elcod As System.Windows.Forms.TextBox
    Friend WithEvents modcod As System.Windows.Forms.TextBox
    Friend WithEvents moddesc As System.Windows.Forms.TextBox
    Friend WithEvents moddescu As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
