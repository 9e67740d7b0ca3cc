' Declares the controls of a Windows Forms window (labels, a timer, a panel and picture boxes) as
' WithEvents fields, so that Handles clauses can attach to their events, along with two public
' integer fields and a public boolean flag that any code holding the form can read and set.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class kios_vent_reservas_maquinas
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dm15 As System.Windows.Forms.Label
    Friend WithEvents tm15 As System.Windows.Forms.Label
    Friend WithEvents u15 As System.Windows.Forms.Label
    Friend WithEvents f15 As System.Windows.Forms.Label
    Friend WithEvents t15 As System.Windows.Forms.Label
    Friend WithEvents Pagi As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

    Public n_pan As Integer
    Public pant_Act As Integer
    Public hay_segunda_pa As Boolean

End Class
