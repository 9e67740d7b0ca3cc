<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class recargar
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cliente = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.codigo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.saldo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cantidad = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(140, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Cliente"
        Me.Controls.Add(Me.Label1)
        Me.cliente.Location = New System.Drawing.Point(160, 12)
        Me.cliente.Size = New System.Drawing.Size(180, 20)
        Me.cliente.Name = "cliente"
        Me.Controls.Add(Me.cliente)
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Size = New System.Drawing.Size(140, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Codigo"
        Me.Controls.Add(Me.Label2)
        Me.codigo.Location = New System.Drawing.Point(160, 40)
        Me.codigo.Size = New System.Drawing.Size(180, 20)
        Me.codigo.Name = "codigo"
        Me.Controls.Add(Me.codigo)
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Size = New System.Drawing.Size(140, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Saldo Actual"
        Me.Controls.Add(Me.Label3)
        Me.saldo.Location = New System.Drawing.Point(160, 68)
        Me.saldo.Size = New System.Drawing.Size(180, 20)
        Me.saldo.Name = "saldo"
        Me.Controls.Add(Me.saldo)
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Size = New System.Drawing.Size(140, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Cantidad a recargar"
        Me.Controls.Add(Me.Label4)
        Me.cantidad.Location = New System.Drawing.Point(160, 96)
        Me.cantidad.Size = New System.Drawing.Size(180, 20)
        Me.cantidad.Name = "cantidad"
        Me.Controls.Add(Me.cantidad)
        Me.Button1.Location = New System.Drawing.Point(12, 130)
        Me.Button1.Size = New System.Drawing.Size(150, 28)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Recargar"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(190, 130)
        Me.Button2.Size = New System.Drawing.Size(150, 28)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cancelar"
        Me.Controls.Add(Me.Button2)
        Me.ClientSize = New System.Drawing.Size(352, 170)
        Me.Name = "recargar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recargar Saldo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents codigo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents saldo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cantidad As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
