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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        ' Top row: the new type and Añadir; second row: the type clicked in the list (its ID) and Modificar.
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Size = New System.Drawing.Size(55, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Código:"
        Me.cod.Location = New System.Drawing.Point(65, 10)
        Me.cod.Size = New System.Drawing.Size(55, 20)
        Me.cod.Name = "cod"
        Me.Label2.Location = New System.Drawing.Point(130, 13)
        Me.Label2.Size = New System.Drawing.Size(75, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Descripción:"
        Me.desc.Location = New System.Drawing.Point(205, 10)
        Me.desc.Size = New System.Drawing.Size(250, 20)
        Me.desc.Name = "desc"
        Me.Label3.Location = New System.Drawing.Point(462, 13)
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Descuento:"
        Me.descu.Location = New System.Drawing.Point(537, 10)
        Me.descu.Size = New System.Drawing.Size(60, 20)
        Me.descu.Name = "descu"
        Me.Button1.Location = New System.Drawing.Point(620, 7)
        Me.Button1.Size = New System.Drawing.Size(120, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir"
        Me.Label4.Location = New System.Drawing.Point(10, 45)
        Me.Label4.Size = New System.Drawing.Size(28, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "ID:"
        Me.elcod.Location = New System.Drawing.Point(38, 42)
        Me.elcod.Size = New System.Drawing.Size(37, 20)
        Me.elcod.Name = "elcod"
        Me.Label5.Location = New System.Drawing.Point(80, 45)
        Me.Label5.Size = New System.Drawing.Size(50, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Código:"
        Me.modcod.Location = New System.Drawing.Point(132, 42)
        Me.modcod.Size = New System.Drawing.Size(43, 20)
        Me.modcod.Name = "modcod"
        Me.Label6.Location = New System.Drawing.Point(180, 45)
        Me.Label6.Size = New System.Drawing.Size(75, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Descripción:"
        Me.moddesc.Location = New System.Drawing.Point(255, 42)
        Me.moddesc.Size = New System.Drawing.Size(200, 20)
        Me.moddesc.Name = "moddesc"
        Me.Label7.Location = New System.Drawing.Point(462, 45)
        Me.Label7.Size = New System.Drawing.Size(70, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Descuento:"
        Me.moddescu.Location = New System.Drawing.Point(537, 42)
        Me.moddescu.Size = New System.Drawing.Size(60, 20)
        Me.moddescu.Name = "moddescu"
        Me.Button2.Location = New System.Drawing.Point(620, 39)
        Me.Button2.Size = New System.Drawing.Size(120, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Modificar"
        Me.DataGrid3.Location = New System.Drawing.Point(10, 74)
        Me.DataGrid3.Size = New System.Drawing.Size(730, 200)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ReadOnly = True
        Me.Button3.Location = New System.Drawing.Point(620, 282)
        Me.Button3.Size = New System.Drawing.Size(120, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Cerrar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cod, Me.desc, Me.descu, Me.elcod, Me.modcod, Me.moddesc})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.moddescu, Me.DataGrid3, Me.Button1, Me.Button2, Me.Button3})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7})
        Me.ClientSize = New System.Drawing.Size(750, 318)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
