<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ventcontrol
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents ghutr As System.Windows.Forms.GroupBox
    Friend WithEvents blq4 As System.Windows.Forms.Button
    Friend WithEvents ap4 As System.Windows.Forms.Button
    Friend WithEvents blq3 As System.Windows.Forms.Button
    Friend WithEvents ap3 As System.Windows.Forms.Button
    Friend WithEvents blq2 As System.Windows.Forms.Button
    Friend WithEvents ap2 As System.Windows.Forms.Button
    Friend WithEvents blq1 As System.Windows.Forms.Button
    Friend WithEvents ap1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Codusu As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents group As System.Windows.Forms.Panel
    Friend WithEvents img1 As System.Windows.Forms.PictureBox
    Friend WithEvents blq5 As System.Windows.Forms.Button
    Friend WithEvents ap5 As System.Windows.Forms.Button
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents img5 As System.Windows.Forms.PictureBox
    Friend WithEvents Listbox5 As System.Windows.Forms.ListBox
    Friend WithEvents puerta5s As System.Windows.Forms.PictureBox
    Friend WithEvents puerta5n As System.Windows.Forms.PictureBox
    Friend WithEvents puerta5c As System.Windows.Forms.PictureBox
    Friend WithEvents puerta5a As System.Windows.Forms.PictureBox
    Friend WithEvents usu5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents img4 As System.Windows.Forms.PictureBox
    Friend WithEvents img3 As System.Windows.Forms.PictureBox
    Friend WithEvents img2 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents puerta4s As System.Windows.Forms.PictureBox
    Friend WithEvents puerta4n As System.Windows.Forms.PictureBox
    Friend WithEvents puerta3s As System.Windows.Forms.PictureBox
    Friend WithEvents puerta4c As System.Windows.Forms.PictureBox
    Friend WithEvents puerta4a As System.Windows.Forms.PictureBox
    Friend WithEvents puerta2s As System.Windows.Forms.PictureBox
    Friend WithEvents puerta3n As System.Windows.Forms.PictureBox
    Friend WithEvents usu4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents puerta3c As System.Windows.Forms.PictureBox
    Friend WithEvents puerta2n As System.Windows.Forms.PictureBox
    Friend WithEvents puerta3a As System.Windows.Forms.PictureBox
    Friend WithEvents puerta2c As System.Windows.Forms.PictureBox
    Friend WithEvents usu3 As System.Windows.Forms.Label
    Friend WithEvents puerta1s As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents puerta2a As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents usu1 As System.Windows.Forms.Label
    Friend WithEvents puerta1n As System.Windows.Forms.PictureBox
    Friend WithEvents puerta1a As System.Windows.Forms.PictureBox
    Friend WithEvents puerta1c As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents usu2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents img15 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox11 As System.Windows.Forms.ListBox
    Friend WithEvents Puerta15s As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta15n As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta15c As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta15a As System.Windows.Forms.PictureBox
    Friend WithEvents usu15 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents img14 As System.Windows.Forms.PictureBox
    Friend WithEvents img13 As System.Windows.Forms.PictureBox
    Friend WithEvents img12 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox12 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox13 As System.Windows.Forms.ListBox
    Friend WithEvents Puerta14s As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta14n As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta13s As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta14c As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta14a As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta12s As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta13n As System.Windows.Forms.PictureBox
    Friend WithEvents usu14 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Puerta13c As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta12n As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta13a As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta12c As System.Windows.Forms.PictureBox
    Friend WithEvents usu13 As System.Windows.Forms.Label
    Friend WithEvents Puerta11s As System.Windows.Forms.PictureBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Puerta12a As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox14 As System.Windows.Forms.ListBox
    Friend WithEvents usu11 As System.Windows.Forms.Label
    Friend WithEvents Puerta11n As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta11a As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta11c As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox15 As System.Windows.Forms.ListBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents usu12 As System.Windows.Forms.Label
    Friend WithEvents img11 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents blq15 As System.Windows.Forms.Button
    Friend WithEvents ap15 As System.Windows.Forms.Button
    Friend WithEvents blq14 As System.Windows.Forms.Button
    Friend WithEvents ap14 As System.Windows.Forms.Button
    Friend WithEvents blq13 As System.Windows.Forms.Button
    Friend WithEvents ap13 As System.Windows.Forms.Button
    Friend WithEvents blq12 As System.Windows.Forms.Button
    Friend WithEvents ap12 As System.Windows.Forms.Button
    Friend WithEvents blq11 As System.Windows.Forms.Button
    Friend WithEvents ap11 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents img10 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents Puerta10s As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta10n As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta10c As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta10a As System.Windows.Forms.PictureBox
    Friend WithEvents usu10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents img9 As System.Windows.Forms.PictureBox
    Friend WithEvents img8 As System.Windows.Forms.PictureBox
    Friend WithEvents img7 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox8 As System.Windows.Forms.ListBox
    Friend WithEvents Puerta9s As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta9n As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta8s As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta9c As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta9a As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta7s As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta8n As System.Windows.Forms.PictureBox
    Friend WithEvents usu9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Puerta8c As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta7n As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta8a As System.Windows.Forms.PictureBox
    Friend WithEvents Puerta7c As System.Windows.Forms.PictureBox
    Friend WithEvents usu8 As System.Windows.Forms.Label
    Friend WithEvents puerta6s As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Puerta7a As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox9 As System.Windows.Forms.ListBox
    Friend WithEvents usu6 As System.Windows.Forms.Label
    Friend WithEvents puerta6n As System.Windows.Forms.PictureBox
    Friend WithEvents puerta6a As System.Windows.Forms.PictureBox
    Friend WithEvents puerta6c As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox10 As System.Windows.Forms.ListBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents usu7 As System.Windows.Forms.Label
    Friend WithEvents img6 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents blq10 As System.Windows.Forms.Button
    Friend WithEvents ap10 As System.Windows.Forms.Button
    Friend WithEvents blq9 As System.Windows.Forms.Button
    Friend WithEvents ap9 As System.Windows.Forms.Button
    Friend WithEvents blq8 As System.Windows.Forms.Button
    Friend WithEvents ap8 As System.Windows.Forms.Button
    Friend WithEvents blq7 As System.Windows.Forms.Button
    Friend WithEvents ap7 As System.Windows.Forms.Button
    Friend WithEvents blq6 As System.Windows.Forms.Button
    Friend WithEvents ap6 As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents np10 As System.Windows.Forms.Label
    Friend WithEvents np9 As System.Windows.Forms.Label
    Friend WithEvents np8 As System.Windows.Forms.Label
    Friend WithEvents np7 As System.Windows.Forms.Label
    Friend WithEvents np6 As System.Windows.Forms.Label
    Friend WithEvents np15 As System.Windows.Forms.Label
    Friend WithEvents np14 As System.Windows.Forms.Label
    Friend WithEvents np13 As System.Windows.Forms.Label
    Friend WithEvents np12 As System.Windows.Forms.Label
    Friend WithEvents np11 As System.Windows.Forms.Label
    Friend WithEvents np5 As System.Windows.Forms.Label
    Friend WithEvents np4 As System.Windows.Forms.Label
    Friend WithEvents np3 As System.Windows.Forms.Label
    Friend WithEvents np2 As System.Windows.Forms.Label
    Friend WithEvents np1 As System.Windows.Forms.Label
    Friend WithEvents Timer7 As System.Windows.Forms.Timer
    Friend WithEvents Timer8 As System.Windows.Forms.Timer
    Friend WithEvents Timer9 As System.Windows.Forms.Timer
    Friend WithEvents Timer10 As System.Windows.Forms.Timer
    Friend WithEvents Timer11 As System.Windows.Forms.Timer
    Friend WithEvents Timer12 As System.Windows.Forms.Timer
    Friend WithEvents Timer13 As System.Windows.Forms.Timer
    Friend WithEvents Timer14 As System.Windows.Forms.Timer
    Friend WithEvents Timer15 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private y As Integer
    Private y2 As Integer
    Private y3 As Integer
    Private y4 As Integer
    Private y5 As Integer
    Private n As Integer
    Private n2 As Integer
    Private n3 As Integer
    Private n4 As Integer
    Private n5 As Integer
    Private y6 As Integer
    Private y7 As Integer
    Private y8 As Integer
    Private y9 As Integer
    Private y10 As Integer
    Private n6 As Integer
    Private n7 As Integer
    Private n8 As Integer
    Private n9 As Integer
    Private n10 As Integer
    Private y11 As Integer
    Private y12 As Integer
    Private y13 As Integer
    Private y14 As Integer
    Private y15 As Integer
    Private n11 As Integer
    Private n12 As Integer
    Private n13 As Integer
    Private n14 As Integer
    Private n15 As Integer

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        InitializeComponent()
    End Sub
End Class
