<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Carta_Virtual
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
        Me.activoc = New System.Windows.Forms.TextBox()
        Me.APEL_CLI = New System.Windows.Forms.TextBox()
        Me.codcam = New System.Windows.Forms.TextBox()
        Me.codcli = New System.Windows.Forms.TextBox()
        Me.DIRECC_CLI = New System.Windows.Forms.TextBox()
        Me.DNI_CLI = New System.Windows.Forms.TextBox()
        Me.ncli = New System.Windows.Forms.TextBox()
        Me.Ncliente = New System.Windows.Forms.TextBox()
        Me.Nvend = New System.Windows.Forms.TextBox()
        Me.puntos = New System.Windows.Forms.TextBox()
        Me.saldo = New System.Windows.Forms.TextBox()
        Me.scli = New System.Windows.Forms.TextBox()
        Me.tcli = New System.Windows.Forms.TextBox()
        Me.tel_cli = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.activoc.Location = New System.Drawing.Point(10, 10)
        Me.activoc.Size = New System.Drawing.Size(150, 20)
        Me.activoc.Name = "activoc"
        Me.APEL_CLI.Location = New System.Drawing.Point(166, 10)
        Me.APEL_CLI.Size = New System.Drawing.Size(150, 20)
        Me.APEL_CLI.Name = "APEL_CLI"
        Me.codcam.Location = New System.Drawing.Point(322, 10)
        Me.codcam.Size = New System.Drawing.Size(150, 20)
        Me.codcam.Name = "codcam"
        Me.codcli.Location = New System.Drawing.Point(478, 10)
        Me.codcli.Size = New System.Drawing.Size(150, 20)
        Me.codcli.Name = "codcli"
        Me.DIRECC_CLI.Location = New System.Drawing.Point(10, 36)
        Me.DIRECC_CLI.Size = New System.Drawing.Size(150, 20)
        Me.DIRECC_CLI.Name = "DIRECC_CLI"
        Me.DNI_CLI.Location = New System.Drawing.Point(166, 36)
        Me.DNI_CLI.Size = New System.Drawing.Size(150, 20)
        Me.DNI_CLI.Name = "DNI_CLI"
        Me.ncli.Location = New System.Drawing.Point(322, 36)
        Me.ncli.Size = New System.Drawing.Size(150, 20)
        Me.ncli.Name = "ncli"
        Me.Ncliente.Location = New System.Drawing.Point(478, 36)
        Me.Ncliente.Size = New System.Drawing.Size(150, 20)
        Me.Ncliente.Name = "Ncliente"
        Me.Nvend.Location = New System.Drawing.Point(10, 62)
        Me.Nvend.Size = New System.Drawing.Size(150, 20)
        Me.Nvend.Name = "Nvend"
        Me.puntos.Location = New System.Drawing.Point(166, 62)
        Me.puntos.Size = New System.Drawing.Size(150, 20)
        Me.puntos.Name = "puntos"
        Me.saldo.Location = New System.Drawing.Point(322, 62)
        Me.saldo.Size = New System.Drawing.Size(150, 20)
        Me.saldo.Name = "saldo"
        Me.scli.Location = New System.Drawing.Point(478, 62)
        Me.scli.Size = New System.Drawing.Size(150, 20)
        Me.scli.Name = "scli"
        Me.tcli.Location = New System.Drawing.Point(10, 88)
        Me.tcli.Size = New System.Drawing.Size(150, 20)
        Me.tcli.Name = "tcli"
        Me.tel_cli.Location = New System.Drawing.Point(166, 88)
        Me.tel_cli.Size = New System.Drawing.Size(150, 20)
        Me.tel_cli.Name = "tel_cli"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.activoc, Me.APEL_CLI, Me.codcam, Me.codcli, Me.DIRECC_CLI, Me.DNI_CLI})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ncli, Me.Ncliente, Me.Nvend, Me.puntos, Me.saldo, Me.scli})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tcli, Me.tel_cli})
        Me.ClientSize = New System.Drawing.Size(790, 118)
        Me.Name = "Carta_Virtual"
        Me.Text = "Carta Virtual"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents activoc As System.Windows.Forms.TextBox
    Friend WithEvents APEL_CLI As System.Windows.Forms.TextBox
    Friend WithEvents codcam As System.Windows.Forms.TextBox
    Friend WithEvents codcli As System.Windows.Forms.TextBox
    Friend WithEvents DIRECC_CLI As System.Windows.Forms.TextBox
    Friend WithEvents DNI_CLI As System.Windows.Forms.TextBox
    Friend WithEvents ncli As System.Windows.Forms.TextBox
    Friend WithEvents Ncliente As System.Windows.Forms.TextBox
    Friend WithEvents Nvend As System.Windows.Forms.TextBox
    Friend WithEvents puntos As System.Windows.Forms.TextBox
    Friend WithEvents saldo As System.Windows.Forms.TextBox
    Friend WithEvents scli As System.Windows.Forms.TextBox
    Friend WithEvents tcli As System.Windows.Forms.TextBox
    Friend WithEvents tel_cli As System.Windows.Forms.TextBox
End Class
