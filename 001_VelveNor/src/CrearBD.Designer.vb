Partial Class CrearBD
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents pbt As ProgressBar
    Friend WithEvents PBc As ProgressBar
    Friend WithEvents consejo As Panel
    Friend WithEvents consejo_text As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Nbd As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tipo As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents usuario As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents port As TextBox
    Friend WithEvents Label12 As Label
End Class
