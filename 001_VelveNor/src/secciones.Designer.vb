<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class secciones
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
        Me.depsec = New System.Windows.Forms.ComboBox()
        Me.depsecn = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        Me.depsec.Location = New System.Drawing.Point(10, 10)
        Me.depsec.Size = New System.Drawing.Size(150, 21)
        Me.depsec.Name = "depsec"
        Me.depsecn.Location = New System.Drawing.Point(166, 10)
        Me.depsecn.Size = New System.Drawing.Size(150, 21)
        Me.depsecn.Name = "depsecn"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.depsec, Me.depsecn})
        Me.ClientSize = New System.Drawing.Size(790, 41)
        Me.Name = "secciones"
        Me.Text = "Secciones"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents depsec As System.Windows.Forms.ComboBox
    Friend WithEvents depsecn As System.Windows.Forms.ComboBox
End Class
