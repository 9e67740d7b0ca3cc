<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Añadir_Stock_cb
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
        Me.cantidad = New System.Windows.Forms.TextBox()
        Me.codigo_de_barras = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nlocal = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(200, 13)
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Cantidad"
        Me.Label2.Location = New System.Drawing.Point(10, 42)
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Pase los codigos de barras de los articulos"
        Me.Label3.Location = New System.Drawing.Point(10, 13)
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Almacen local:"
        Me.Label4.Location = New System.Drawing.Point(478, 10)
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Visible = False
        Me.Label4.Text = "¡¡ ATENCIÓN !! ARTICULO SIN INGREDIENTE NO SE SUMO AL STOCK NADA"
        Me.nlocal.Location = New System.Drawing.Point(110, 10)
        Me.nlocal.Size = New System.Drawing.Size(60, 20)
        Me.nlocal.Name = "nlocal"
        Me.Button1.Location = New System.Drawing.Point(460, 70)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Fin de Articulos"
        Me.Button2.Location = New System.Drawing.Point(10, 70)
        Me.Button2.Size = New System.Drawing.Size(100, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Insertar"
        Me.Button3.Location = New System.Drawing.Point(116, 70)
        Me.Button3.Size = New System.Drawing.Size(100, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Limpiar"
        Me.Button4.Location = New System.Drawing.Point(222, 70)
        Me.Button4.Size = New System.Drawing.Size(100, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Borrar"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.nlocal, Me.Button1})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button2, Me.Button3, Me.Button4})
        Me.cantidad.Location = New System.Drawing.Point(260, 10)
        Me.cantidad.Size = New System.Drawing.Size(60, 20)
        Me.cantidad.Name = "cantidad"
        Me.cantidad.Text = "1"
        Me.codigo_de_barras.Location = New System.Drawing.Point(250, 39)
        Me.codigo_de_barras.Size = New System.Drawing.Size(200, 20)
        Me.codigo_de_barras.Name = "codigo_de_barras"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cantidad, Me.codigo_de_barras})
        Me.ClientSize = New System.Drawing.Size(620, 106)
        Me.Name = "Añadir_Stock_cb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Añadir Stock con codigo de barras"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nlocal As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cantidad As System.Windows.Forms.TextBox
    Friend WithEvents codigo_de_barras As System.Windows.Forms.TextBox
End Class
