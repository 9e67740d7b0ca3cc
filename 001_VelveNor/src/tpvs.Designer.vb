<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpvs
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
        Me.codseccion = New System.Windows.Forms.TextBox()
        Me.codseccionn = New System.Windows.Forms.TextBox()
        Me.depsec = New System.Windows.Forms.ComboBox()
        Me.depsecn = New System.Windows.Forms.ComboBox()
        Me.descseccion = New System.Windows.Forms.TextBox()
        Me.descseccionn = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DataGrid3 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.guarsec = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(380, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Descripcion:"
        Me.Controls.Add(Me.Label6)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(380, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Local:"
        Me.Controls.Add(Me.Label5)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(380, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Codigo:"
        Me.Controls.Add(Me.Label4)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Descripcion:"
        Me.Controls.Add(Me.Label3)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Local:"
        Me.Controls.Add(Me.Label2)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Codigo:"
        Me.Controls.Add(Me.Label1)
        Me.codseccion.Location = New System.Drawing.Point(100, 10)
        Me.codseccion.Size = New System.Drawing.Size(60, 20)
        Me.codseccion.Name = "codseccion"
        Me.codseccionn.Location = New System.Drawing.Point(470, 10)
        Me.codseccionn.Size = New System.Drawing.Size(60, 20)
        Me.codseccionn.Name = "codseccionn"
        Me.depsec.Location = New System.Drawing.Point(100, 37)
        Me.depsec.Size = New System.Drawing.Size(150, 21)
        Me.depsec.Name = "depsec"
        Me.depsecn.Location = New System.Drawing.Point(470, 37)
        Me.depsecn.Size = New System.Drawing.Size(150, 21)
        Me.depsecn.Name = "depsecn"
        Me.descseccion.Location = New System.Drawing.Point(100, 64)
        Me.descseccion.Size = New System.Drawing.Size(150, 20)
        Me.descseccion.Name = "descseccion"
        Me.descseccionn.Location = New System.Drawing.Point(470, 64)
        Me.descseccionn.Size = New System.Drawing.Size(150, 20)
        Me.descseccionn.Name = "descseccionn"
        Me.Label10.Location = New System.Drawing.Point(630, 64)
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = ""
        Me.DataGrid3.Location = New System.Drawing.Point(10, 94)
        Me.DataGrid3.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(260, 10)
        Me.Button1.Size = New System.Drawing.Size(100, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir"
        Me.Button2.Location = New System.Drawing.Point(600, 300)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.guarsec.Location = New System.Drawing.Point(630, 10)
        Me.guarsec.Size = New System.Drawing.Size(150, 47)
        Me.guarsec.Name = "guarsec"
        Me.guarsec.Text = "Modificar TPV"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.codseccion, Me.codseccionn, Me.depsec, Me.depsecn, Me.descseccion, Me.descseccionn})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.DataGrid3, Me.Button1, Me.Button2, Me.guarsec})
        Me.ClientSize = New System.Drawing.Size(790, 336)
        Me.Name = "tpvs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "TPVs"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents codseccion As System.Windows.Forms.TextBox
    Friend WithEvents codseccionn As System.Windows.Forms.TextBox
    Friend WithEvents depsec As System.Windows.Forms.ComboBox
    Friend WithEvents depsecn As System.Windows.Forms.ComboBox
    Friend WithEvents descseccion As System.Windows.Forms.TextBox
    Friend WithEvents descseccionn As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents guarsec As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
