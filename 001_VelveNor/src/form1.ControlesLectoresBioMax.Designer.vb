Partial Class form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer36 As System.Windows.Forms.Timer
    Friend WithEvents Timer37 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AperturaManualDePuertasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Button23 As System.Windows.Forms.Button
    'Private WithEvents socketCliente As ClaseClienteSocket   ' repeat of form1.AlarmasMonitorizacion.vb
    'Private WithEvents socketCliente_2 As ClaseClienteSocket   ' repeat of form1.AlarmasMonitorizacion.vb
    'Private WithEvents socketCliente_3 As ClaseClienteSocket   ' repeat of form1.AlarmasMonitorizacion.vb
    'Private WithEvents socketCliente_4 As ClaseClienteSocket   ' repeat of form1.AlarmasMonitorizacion.vb
    'Private WithEvents socketCliente_5 As ClaseClienteSocket   ' repeat of form1.AlarmasMonitorizacion.vb
    'Private WithEvents socketCliente_6 As ClaseClienteSocket   ' repeat of form1.AlarmasMonitorizacion.vb
    Friend WithEvents KBIOMAXctl1 As KNet.BioNet
    Friend WithEvents KBIOMAXctl2 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl3 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl4 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl5 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl6 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl7 As New KNet.BioNet
End Class
