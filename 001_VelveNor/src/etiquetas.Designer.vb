<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class etiquetas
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
        Me.fechalistados1 = New System.Windows.Forms.TextBox()
        Me.fechalistados2 = New System.Windows.Forms.TextBox()
        Me.n_Eti = New System.Windows.Forms.TextBox()
        Me.MC1 = New System.Windows.Forms.MonthCalendar()
        Me.MC2 = New System.Windows.Forms.MonthCalendar()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.TrackBar3 = New System.Windows.Forms.TrackBar()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.DataGrid5 = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        Me.ComboBox2.Location = New System.Drawing.Point(10, 10)
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.fechalistados1.Location = New System.Drawing.Point(166, 10)
        Me.fechalistados1.Size = New System.Drawing.Size(150, 20)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados2.Location = New System.Drawing.Point(322, 10)
        Me.fechalistados2.Size = New System.Drawing.Size(150, 20)
        Me.fechalistados2.Name = "fechalistados2"
        Me.MC1.Location = New System.Drawing.Point(166, 32)
        Me.MC1.Name = "MC1"
        Me.MC1.Visible = False
        Me.MC2.Location = New System.Drawing.Point(322, 32)
        Me.MC2.Name = "MC2"
        Me.MC2.Visible = False
        Me.n_Eti.Location = New System.Drawing.Point(478, 10)
        Me.n_Eti.Size = New System.Drawing.Size(150, 20)
        Me.n_Eti.Name = "n_Eti"
        Me.TrackBar1.Location = New System.Drawing.Point(10, 37)
        Me.TrackBar1.Size = New System.Drawing.Size(150, 45)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar2.Location = New System.Drawing.Point(166, 37)
        Me.TrackBar2.Size = New System.Drawing.Size(150, 45)
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar3.Location = New System.Drawing.Point(322, 37)
        Me.TrackBar3.Size = New System.Drawing.Size(150, 45)
        Me.TrackBar3.Name = "TrackBar3"
        Me.DataGrid1.Location = New System.Drawing.Point(10, 88)
        Me.DataGrid1.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid4.Location = New System.Drawing.Point(10, 294)
        Me.DataGrid4.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid5.Location = New System.Drawing.Point(10, 500)
        Me.DataGrid5.Size = New System.Drawing.Size(740, 200)
        Me.DataGrid5.Name = "DataGrid5"
        Me.DataGrid5.ReadOnly = True
        Me.Controls.Add(Me.MC1)
        Me.Controls.Add(Me.MC2)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox2, Me.fechalistados1, Me.fechalistados2, Me.n_Eti, Me.TrackBar1, Me.TrackBar2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TrackBar3, Me.DataGrid1, Me.DataGrid4, Me.DataGrid5})
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(790, 700)
        Me.Name = "etiquetas"
        Me.Text = "etiquetas"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents fechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents fechalistados2 As System.Windows.Forms.TextBox
    Friend WithEvents MC1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents MC2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents n_Eti As System.Windows.Forms.TextBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGrid5 As System.Windows.Forms.DataGridView
End Class
